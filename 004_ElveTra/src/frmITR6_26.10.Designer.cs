using System.Runtime.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6_26 : System.Windows.Forms.Form
    {
        private System.Windows.Forms.Label _Label411;

        internal virtual System.Windows.Forms.Label Label411
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._Label411;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                this._Label411 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtSTCGDTAARate;

        internal virtual System.Windows.Forms.TextBox txtSTCGDTAARate
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._txtSTCGDTAARate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                System.EventHandler eventHandler = this.txtSTGCAppRate_TextChanged;
                if (this._txtSTCGDTAARate != null)
                {
                    this._txtSTCGDTAARate.TextChanged -= eventHandler;
                }

                this._txtSTCGDTAARate = value;
                if (this._txtSTCGDTAARate != null)
                {
                    this._txtSTCGDTAARate.TextChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.Label _Label412;

        internal virtual System.Windows.Forms.Label Label412
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._Label412;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                this._Label412 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtLTCGDTAARate;

        internal virtual System.Windows.Forms.TextBox txtLTCGDTAARate
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._txtLTCGDTAARate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                System.EventHandler eventHandler = this.txtLTCG125Per_TextChanged;
                if (this._txtLTCGDTAARate != null)
                {
                    this._txtLTCGDTAARate.TextChanged -= eventHandler;
                }

                this._txtLTCGDTAARate = value;
                if (this._txtLTCGDTAARate != null)
                {
                    this._txtLTCGDTAARate.TextChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.TabPage _TabPage28;

        internal virtual System.Windows.Forms.TabPage TabPage28
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._TabPage28;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                this._TabPage28 = value;
            }
        }

        private System.Windows.Forms.TabPage _TabPage30;

        internal virtual System.Windows.Forms.TabPage TabPage30
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._TabPage30;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                this._TabPage30 = value;
            }
        }

        private System.Windows.Forms.Panel _pnlBS;

        internal virtual System.Windows.Forms.Panel pnlBS
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._pnlBS;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                this._pnlBS = value;
            }
        }

        private System.Windows.Forms.Label _Label420;

        internal virtual System.Windows.Forms.Label Label420
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._Label420;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                this._Label420 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtTotalAssets;

        internal virtual System.Windows.Forms.TextBox txtTotalAssets
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._txtTotalAssets;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                this._txtTotalAssets = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprBSAsset;

        internal virtual FarPoint.Win.Spread.FpSpread sprBSAsset
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._sprBSAsset;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                FarPoint.Win.Spread.EditorNotifyEventHandler eventHandler = this.sprBSAsset_ButtonClicked;
                FarPoint.Win.Spread.ChangeEventHandler eventHandler1 = this.sprBSAsset_Change;
                if (this._sprBSAsset != null)
                {
                    this._sprBSAsset.ButtonClicked -= eventHandler;
                    this._sprBSAsset.Change -= eventHandler1;
                }

                this._sprBSAsset = value;
                if (this._sprBSAsset != null)
                {
                    this._sprBSAsset.ButtonClicked += eventHandler;
                    this._sprBSAsset.Change += eventHandler1;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprBSAsset_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprBSAsset_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._sprBSAsset_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                this._sprBSAsset_Sheet1 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprBSLiability;

        internal virtual FarPoint.Win.Spread.FpSpread sprBSLiability
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._sprBSLiability;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                FarPoint.Win.Spread.EditorNotifyEventHandler eventHandler = this.sprBSLiability_ButtonClicked;
                FarPoint.Win.Spread.ChangeEventHandler eventHandler1 = this.sprBSLiability_Change;
                if (this._sprBSLiability != null)
                {
                    this._sprBSLiability.ButtonClicked -= eventHandler;
                    this._sprBSLiability.Change -= eventHandler1;
                }

                this._sprBSLiability = value;
                if (this._sprBSLiability != null)
                {
                    this._sprBSLiability.ButtonClicked += eventHandler;
                    this._sprBSLiability.Change += eventHandler1;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprBSLiability_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprBSLiability_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._sprBSLiability_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                this._sprBSLiability_Sheet1 = value;
            }
        }

        private System.Windows.Forms.Button _btnBussMaster;

        internal virtual System.Windows.Forms.Button btnBussMaster
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._btnBussMaster;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                System.EventHandler eventHandler = this.btnBussMaster_Click;
                if (this._btnBussMaster != null)
                {
                    this._btnBussMaster.Click -= eventHandler;
                }

                this._btnBussMaster = value;
                if (this._btnBussMaster != null)
                {
                    this._btnBussMaster.Click += eventHandler;
                }
            }
        }

        private System.Windows.Forms.Button _btnSavePL;

        internal virtual System.Windows.Forms.Button btnSavePL
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._btnSavePL;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                System.EventHandler eventHandler = this.btnSavePL_Click;
                if (this._btnSavePL != null)
                {
                    this._btnSavePL.Click -= eventHandler;
                }

                this._btnSavePL = value;
                if (this._btnSavePL != null)
                {
                    this._btnSavePL.Click += eventHandler;
                }
            }
        }

        private System.Windows.Forms.Button _btnSaveToComputation;

        internal virtual System.Windows.Forms.Button btnSaveToComputation
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._btnSaveToComputation;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                System.EventHandler eventHandler = this.btnSaveToComputation_Click;
                if (this._btnSaveToComputation != null)
                {
                    this._btnSaveToComputation.Click -= eventHandler;
                }

                this._btnSaveToComputation = value;
                if (this._btnSaveToComputation != null)
                {
                    this._btnSaveToComputation.Click += eventHandler;
                }
            }
        }

        private System.Windows.Forms.MaskedTextBox _mskNoticeDateUnderSec;

        internal virtual System.Windows.Forms.MaskedTextBox mskNoticeDateUnderSec
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._mskNoticeDateUnderSec;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                this._mskNoticeDateUnderSec = value;
            }
        }

        private System.Windows.Forms.ComboBox _cboPEIndiaNo;

        internal virtual System.Windows.Forms.ComboBox cboPEIndiaNo
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._cboPEIndiaNo;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                this._cboPEIndiaNo = value;
            }
        }

        private System.Windows.Forms.ComboBox _cboSec581AFlag;

        internal virtual System.Windows.Forms.ComboBox cboSec581AFlag
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._cboSec581AFlag;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                this._cboSec581AFlag = value;
            }
        }

        private System.Windows.Forms.Label _Label203;

        internal virtual System.Windows.Forms.Label Label203
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._Label203;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                this._Label203 = value;
            }
        }

        private System.Windows.Forms.Label _Label256;

        internal virtual System.Windows.Forms.Label Label256
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._Label256;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                this._Label256 = value;
            }
        }

        private System.Windows.Forms.ComboBox _cboStartUpDPIITFlag;

        internal virtual System.Windows.Forms.ComboBox cboStartUpDPIITFlag
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._cboStartUpDPIITFlag;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                this._cboStartUpDPIITFlag = value;
            }
        }

        private System.Windows.Forms.Label _Label255;

        internal virtual System.Windows.Forms.Label Label255
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._Label255;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                this._Label255 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtRecgnNumAllottedByDPIIT;

        internal virtual System.Windows.Forms.TextBox txtRecgnNumAllottedByDPIIT
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._txtRecgnNumAllottedByDPIIT;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                this._txtRecgnNumAllottedByDPIIT = value;
            }
        }

        private System.Windows.Forms.ComboBox _cboInterMinisterialCertFlag;

        internal virtual System.Windows.Forms.ComboBox cboInterMinisterialCertFlag
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._cboInterMinisterialCertFlag;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                this._cboInterMinisterialCertFlag = value;
            }
        }

        private System.Windows.Forms.Label _Label261;

        internal virtual System.Windows.Forms.Label Label261
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._Label261;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                this._Label261 = value;
            }
        }

        private System.Windows.Forms.Label _Label260;

        internal virtual System.Windows.Forms.Label Label260
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._Label260;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                this._Label260 = value;
            }
        }

        private System.Windows.Forms.Label _Label259;

        internal virtual System.Windows.Forms.Label Label259
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._Label259;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                this._Label259 = value;
            }
        }

        private System.Windows.Forms.Label _Label258;

        internal virtual System.Windows.Forms.Label Label258
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._Label258;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                this._Label258 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtCertificationNumber;

        internal virtual System.Windows.Forms.TextBox txtCertificationNumber
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._txtCertificationNumber;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                this._txtCertificationNumber = value;
            }
        }

        private System.Windows.Forms.ComboBox _cboForm2AccordPara5DPIITFlag;

        internal virtual System.Windows.Forms.ComboBox cboForm2AccordPara5DPIITFlag
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._cboForm2AccordPara5DPIITFlag;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                this._cboForm2AccordPara5DPIITFlag = value;
            }
        }

        private System.Windows.Forms.MaskedTextBox _mskDateOfFilingForm2;

        internal virtual System.Windows.Forms.MaskedTextBox mskDateOfFilingForm2
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._mskDateOfFilingForm2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                this._mskDateOfFilingForm2 = value;
            }
        }

        private System.Windows.Forms.ComboBox _cboAsseseeRepFlg;

        internal virtual System.Windows.Forms.ComboBox cboAsseseeRepFlg
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._cboAsseseeRepFlg;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                this._cboAsseseeRepFlg = value;
            }
        }

        private System.Windows.Forms.TabPage _TabPage31;

        internal virtual System.Windows.Forms.TabPage TabPage31
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._TabPage31;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                this._TabPage31 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprTrading;

        internal virtual FarPoint.Win.Spread.FpSpread sprTrading
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._sprTrading;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                FarPoint.Win.Spread.EditorNotifyEventHandler eventHandler = this.sprTrading_ButtonClicked;
                FarPoint.Win.Spread.ChangeEventHandler eventHandler1 = this.sprTrading_Change;
                if (this._sprTrading != null)
                {
                    this._sprTrading.ButtonClicked -= eventHandler;
                    this._sprTrading.Change -= eventHandler1;
                }

                this._sprTrading = value;
                if (this._sprTrading != null)
                {
                    this._sprTrading.ButtonClicked += eventHandler;
                    this._sprTrading.Change += eventHandler1;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprTrading_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprTrading_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._sprTrading_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                this._sprTrading_Sheet1 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprManuAc;

        internal virtual FarPoint.Win.Spread.FpSpread sprManuAc
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._sprManuAc;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler eventHandler = this.sprManuAc_Change;
                if (this._sprManuAc != null)
                {
                    this._sprManuAc.Change -= eventHandler;
                }

                this._sprManuAc = value;
                if (this._sprManuAc != null)
                {
                    this._sprManuAc.Change += eventHandler;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprManuAc_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprManuAc_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._sprManuAc_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                this._sprManuAc_Sheet1 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtHPArrears;

        internal virtual System.Windows.Forms.TextBox txtHPArrears
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._txtHPArrears;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                this._txtHPArrears = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprSTCGLand;

        internal virtual FarPoint.Win.Spread.FpSpread sprSTCGLand
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._sprSTCGLand;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler eventHandler = this.sprSTCGLand_Advance;
                FarPoint.Win.Spread.EditorNotifyEventHandler eventHandler1 = this.sprSTCGLand_ButtonClicked;
                FarPoint.Win.Spread.ChangeEventHandler eventHandler2 = this.sprSTCGLand_Change;
                if (this._sprSTCGLand != null)
                {
                    this._sprSTCGLand.Advance -= eventHandler;
                    this._sprSTCGLand.ButtonClicked -= eventHandler1;
                    this._sprSTCGLand.Change -= eventHandler2;
                }

                this._sprSTCGLand = value;
                if (this._sprSTCGLand != null)
                {
                    this._sprSTCGLand.Advance += eventHandler;
                    this._sprSTCGLand.ButtonClicked += eventHandler1;
                    this._sprSTCGLand.Change += eventHandler2;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprSTCGLand_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprSTCGLand_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._sprSTCGLand_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                this._sprSTCGLand_Sheet1 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprLTCGLand;

        internal virtual FarPoint.Win.Spread.FpSpread sprLTCGLand
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._sprLTCGLand;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler eventHandler = this.sprLTCGLand_Advance;
                FarPoint.Win.Spread.EditorNotifyEventHandler eventHandler1 = this.sprLTCGLand_ButtonClicked;
                FarPoint.Win.Spread.ChangeEventHandler eventHandler2 = this.sprLTCGLand_Change;
                if (this._sprLTCGLand != null)
                {
                    this._sprLTCGLand.Advance -= eventHandler;
                    this._sprLTCGLand.ButtonClicked -= eventHandler1;
                    this._sprLTCGLand.Change -= eventHandler2;
                }

                this._sprLTCGLand = value;
                if (this._sprLTCGLand != null)
                {
                    this._sprLTCGLand.Advance += eventHandler;
                    this._sprLTCGLand.ButtonClicked += eventHandler1;
                    this._sprLTCGLand.Change += eventHandler2;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprLTCGLand_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprLTCGLand_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._sprLTCGLand_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                this._sprLTCGLand_Sheet1 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtOSOthers;

        internal virtual System.Windows.Forms.TextBox txtOSOthers
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._txtOSOthers;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                System.EventHandler eventHandler = this.txtDividendsIncome_TextChanged;
                if (this._txtOSOthers != null)
                {
                    this._txtOSOthers.TextChanged -= eventHandler;
                }

                this._txtOSOthers = value;
                if (this._txtOSOthers != null)
                {
                    this._txtOSOthers.TextChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.Label _Label175;

        internal virtual System.Windows.Forms.Label Label175
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._Label175;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                this._Label175 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprOSOther;

        internal virtual FarPoint.Win.Spread.FpSpread sprOSOther
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._sprOSOther;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler eventHandler = this.sprOSOther_Advance;
                System.Windows.Forms.MouseEventHandler eventHandler1 = this.sprOSOther_MouseDown;
                System.EventHandler eventHandler2 = this.sprOSOther_Enter;
                System.EventHandler eventHandler3 = this.sprOSOther_Leave;
                FarPoint.Win.Spread.ChangeEventHandler eventHandler4 = this.sprOSOther_Change;
                if (this._sprOSOther != null)
                {
                    this._sprOSOther.Advance -= eventHandler;
                    ((System.Windows.Forms.Control)this._sprOSOther).MouseDown -= eventHandler1;
                    ((System.Windows.Forms.Control)this._sprOSOther).Enter -= eventHandler2;
                    ((System.Windows.Forms.Control)this._sprOSOther).Leave -= eventHandler3;
                    this._sprOSOther.Change -= eventHandler4;
                }

                this._sprOSOther = value;
                if (this._sprOSOther != null)
                {
                    this._sprOSOther.Advance += eventHandler;
                    ((System.Windows.Forms.Control)this._sprOSOther).MouseDown += eventHandler1;
                    ((System.Windows.Forms.Control)this._sprOSOther).Enter += eventHandler2;
                    ((System.Windows.Forms.Control)this._sprOSOther).Leave += eventHandler3;
                    this._sprOSOther.Change += eventHandler4;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprOSOther_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprOSOther_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._sprOSOther_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                this._sprOSOther_Sheet1 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtanyotherpropinadeqcons562x;

        internal virtual System.Windows.Forms.TextBox txtanyotherpropinadeqcons562x
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._txtanyotherpropinadeqcons562x;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                System.EventHandler eventHandler = this.txtOSaggrtvaluewithoutcons562x_TextChanged;
                if (this._txtanyotherpropinadeqcons562x != null)
                {
                    this._txtanyotherpropinadeqcons562x.TextChanged -= eventHandler;
                }

                this._txtanyotherpropinadeqcons562x = value;
                if (this._txtanyotherpropinadeqcons562x != null)
                {
                    this._txtanyotherpropinadeqcons562x.TextChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtanyotherpropwithoutcons562x;

        internal virtual System.Windows.Forms.TextBox txtanyotherpropwithoutcons562x
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._txtanyotherpropwithoutcons562x;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                System.EventHandler eventHandler = this.txtOSaggrtvaluewithoutcons562x_TextChanged;
                if (this._txtanyotherpropwithoutcons562x != null)
                {
                    this._txtanyotherpropwithoutcons562x.TextChanged -= eventHandler;
                }

                this._txtanyotherpropwithoutcons562x = value;
                if (this._txtanyotherpropwithoutcons562x != null)
                {
                    this._txtanyotherpropwithoutcons562x.TextChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtimmovpropinadeqcons562x;

        internal virtual System.Windows.Forms.TextBox txtimmovpropinadeqcons562x
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._txtimmovpropinadeqcons562x;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                System.EventHandler eventHandler = this.txtOSaggrtvaluewithoutcons562x_TextChanged;
                if (this._txtimmovpropinadeqcons562x != null)
                {
                    this._txtimmovpropinadeqcons562x.TextChanged -= eventHandler;
                }

                this._txtimmovpropinadeqcons562x = value;
                if (this._txtimmovpropinadeqcons562x != null)
                {
                    this._txtimmovpropinadeqcons562x.TextChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtimmovpropwithoutcons562x;

        internal virtual System.Windows.Forms.TextBox txtimmovpropwithoutcons562x
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._txtimmovpropwithoutcons562x;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                System.EventHandler eventHandler = this.txtOSaggrtvaluewithoutcons562x_TextChanged;
                System.EventHandler eventHandler1 = this.txtOSaggrtvaluewithoutcons562x_TextChanged;
                if (this._txtimmovpropwithoutcons562x != null)
                {
                    this._txtimmovpropwithoutcons562x.TextChanged -= eventHandler;
                    this._txtimmovpropwithoutcons562x.TextChanged -= eventHandler1;
                }

                this._txtimmovpropwithoutcons562x = value;
                if (this._txtimmovpropwithoutcons562x != null)
                {
                    this._txtimmovpropwithoutcons562x.TextChanged += eventHandler;
                    this._txtimmovpropwithoutcons562x.TextChanged += eventHandler1;
                }
            }
        }
    }
}
