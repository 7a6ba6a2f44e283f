namespace ElveTra
{
    public partial class frmITR4_24 : System.Windows.Forms.Form
    {
        private System.Windows.Forms.TextBox _txtFinSundryCre;
        internal virtual System.Windows.Forms.TextBox txtFinSundryCre
        {
            get { return _txtFinSundryCre; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_TextChanged = new System.EventHandler(txtFinPartner_TextChanged);
                if (_txtFinSundryCre != null)
                {
                    _txtFinSundryCre.TextChanged -= value_TextChanged;
                }
                _txtFinSundryCre = value;
                if (_txtFinSundryCre != null)
                {
                    _txtFinSundryCre.TextChanged += value_TextChanged;
                }
            }
        }
        private System.Windows.Forms.TextBox _txtFinLia;
        internal virtual System.Windows.Forms.TextBox txtFinLia
        {
            get { return _txtFinLia; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_TextChanged = new System.EventHandler(txtFinPartner_TextChanged);
                if (_txtFinLia != null)
                {
                    _txtFinLia.TextChanged -= value_TextChanged;
                }
                _txtFinLia = value;
                if (_txtFinLia != null)
                {
                    _txtFinLia.TextChanged += value_TextChanged;
                }
            }
        }
        private System.Windows.Forms.TextBox _txtFinTotCapi;
        internal virtual System.Windows.Forms.TextBox txtFinTotCapi
        {
            get { return _txtFinTotCapi; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtFinTotCapi = value;
            }
        }
        private System.Windows.Forms.TextBox _txtFinFixed;
        internal virtual System.Windows.Forms.TextBox txtFinFixed
        {
            get { return _txtFinFixed; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_TextChanged = new System.EventHandler(txtFinFixed_TextChanged);
                if (_txtFinFixed != null)
                {
                    _txtFinFixed.TextChanged -= value_TextChanged;
                }
                _txtFinFixed = value;
                if (_txtFinFixed != null)
                {
                    _txtFinFixed.TextChanged += value_TextChanged;
                }
            }
        }
        private System.Windows.Forms.TextBox _txtFinPartner;
        internal virtual System.Windows.Forms.TextBox txtFinPartner
        {
            get { return _txtFinPartner; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_TextChanged = new System.EventHandler(txtFinPartner_TextChanged);
                if (_txtFinPartner != null)
                {
                    _txtFinPartner.TextChanged -= value_TextChanged;
                }
                _txtFinPartner = value;
                if (_txtFinPartner != null)
                {
                    _txtFinPartner.TextChanged += value_TextChanged;
                }
            }
        }
        private System.Windows.Forms.Label _Label157;
        internal virtual System.Windows.Forms.Label Label157
        {
            get { return _Label157; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label157 = value;
            }
        }
        private System.Windows.Forms.Label _Label156;
        internal virtual System.Windows.Forms.Label Label156
        {
            get { return _Label156; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label156 = value;
            }
        }
        private System.Windows.Forms.Label _Label155;
        internal virtual System.Windows.Forms.Label Label155
        {
            get { return _Label155; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label155 = value;
            }
        }
        private System.Windows.Forms.Label _Label154;
        internal virtual System.Windows.Forms.Label Label154
        {
            get { return _Label154; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label154 = value;
            }
        }
        private System.Windows.Forms.Label _Label153;
        internal virtual System.Windows.Forms.Label Label153
        {
            get { return _Label153; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label153 = value;
            }
        }
        private System.Windows.Forms.Label _Label152;
        internal virtual System.Windows.Forms.Label Label152
        {
            get { return _Label152; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label152 = value;
            }
        }
        private System.Windows.Forms.Label _Label151;
        internal virtual System.Windows.Forms.Label Label151
        {
            get { return _Label151; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label151 = value;
            }
        }
        private System.Windows.Forms.Label _Label150;
        internal virtual System.Windows.Forms.Label Label150
        {
            get { return _Label150; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label150 = value;
            }
        }
        private System.Windows.Forms.Label _Label92;
        internal virtual System.Windows.Forms.Label Label92
        {
            get { return _Label92; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label92 = value;
            }
        }
        private System.Windows.Forms.TextBox _txtFinInventory;
        internal virtual System.Windows.Forms.TextBox txtFinInventory
        {
            get { return _txtFinInventory; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_TextChanged = new System.EventHandler(txtFinFixed_TextChanged);
                if (_txtFinInventory != null)
                {
                    _txtFinInventory.TextChanged -= value_TextChanged;
                }
                _txtFinInventory = value;
                if (_txtFinInventory != null)
                {
                    _txtFinInventory.TextChanged += value_TextChanged;
                }
            }
        }
        private System.Windows.Forms.TextBox _txtFinDebtors;
        internal virtual System.Windows.Forms.TextBox txtFinDebtors
        {
            get { return _txtFinDebtors; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_TextChanged = new System.EventHandler(txtFinFixed_TextChanged);
                if (_txtFinDebtors != null)
                {
                    _txtFinDebtors.TextChanged -= value_TextChanged;
                }
                _txtFinDebtors = value;
                if (_txtFinDebtors != null)
                {
                    _txtFinDebtors.TextChanged += value_TextChanged;
                }
            }
        }
        private System.Windows.Forms.TextBox _txtFinBankBalance;
        internal virtual System.Windows.Forms.TextBox txtFinBankBalance
        {
            get { return _txtFinBankBalance; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_TextChanged = new System.EventHandler(txtFinFixed_TextChanged);
                System.EventHandler value_TextChanged1 = new System.EventHandler(txtFinFixed_TextChanged);
                if (_txtFinBankBalance != null)
                {
                    _txtFinBankBalance.TextChanged -= value_TextChanged;
                    _txtFinBankBalance.TextChanged -= value_TextChanged1;
                }
                _txtFinBankBalance = value;
                if (_txtFinBankBalance != null)
                {
                    _txtFinBankBalance.TextChanged += value_TextChanged;
                    _txtFinBankBalance.TextChanged += value_TextChanged1;
                }
            }
        }
        private System.Windows.Forms.TextBox _txtFinCash;
        internal virtual System.Windows.Forms.TextBox txtFinCash
        {
            get { return _txtFinCash; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_TextChanged = new System.EventHandler(txtFinFixed_TextChanged);
                if (_txtFinCash != null)
                {
                    _txtFinCash.TextChanged -= value_TextChanged;
                }
                _txtFinCash = value;
                if (_txtFinCash != null)
                {
                    _txtFinCash.TextChanged += value_TextChanged;
                }
            }
        }
        private System.Windows.Forms.TextBox _txtFinLoans;
        internal virtual System.Windows.Forms.TextBox txtFinLoans
        {
            get { return _txtFinLoans; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_TextChanged = new System.EventHandler(txtFinFixed_TextChanged);
                if (_txtFinLoans != null)
                {
                    _txtFinLoans.TextChanged -= value_TextChanged;
                }
                _txtFinLoans = value;
                if (_txtFinLoans != null)
                {
                    _txtFinLoans.TextChanged += value_TextChanged;
                }
            }
        }
        private System.Windows.Forms.TextBox _txtFinOtherAsset;
        internal virtual System.Windows.Forms.TextBox txtFinOtherAsset
        {
            get { return _txtFinOtherAsset; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_TextChanged = new System.EventHandler(txtFinFixed_TextChanged);
                if (_txtFinOtherAsset != null)
                {
                    _txtFinOtherAsset.TextChanged -= value_TextChanged;
                }
                _txtFinOtherAsset = value;
                if (_txtFinOtherAsset != null)
                {
                    _txtFinOtherAsset.TextChanged += value_TextChanged;
                }
            }
        }
        private System.Windows.Forms.TextBox _txtFinTotAsset;
        internal virtual System.Windows.Forms.TextBox txtFinTotAsset
        {
            get { return _txtFinTotAsset; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtFinTotAsset = value;
            }
        }
        private System.Windows.Forms.TextBox _txtGSTTot;
        internal virtual System.Windows.Forms.TextBox txtGSTTot
        {
            get { return _txtGSTTot; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtGSTTot = value;
            }
        }
        private System.Windows.Forms.Label _Label68;
        internal virtual System.Windows.Forms.Label Label68
        {
            get { return _Label68; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label68 = value;
            }
        }
        private System.Windows.Forms.Label _Label67;
        internal virtual System.Windows.Forms.Label Label67
        {
            get { return _Label67; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label67 = value;
            }
        }
        private System.Windows.Forms.Label _Label69;
        internal virtual System.Windows.Forms.Label Label69
        {
            get { return _Label69; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label69 = value;
            }
        }
        private System.Windows.Forms.TextBox _txtExemptOth;
        internal virtual System.Windows.Forms.TextBox txtExemptOth
        {
            get { return _txtExemptOth; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtExemptOth = value;
            }
        }
        private FarPoint.Win.Spread.FpSpread _sprExemptIncome;
        internal virtual FarPoint.Win.Spread.FpSpread sprExemptIncome
        {
            get { return _sprExemptIncome; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value_Advance = new FarPoint.Win.Spread.AdvanceEventHandler(sprExemptIncome_Advance);
                FarPoint.Win.Spread.ChangeEventHandler value_Change = new FarPoint.Win.Spread.ChangeEventHandler(sprExemptIncome_Change);
                System.EventHandler value_Enter = new System.EventHandler(sprExemptIncome_Enter);
                System.EventHandler value_Leave = new System.EventHandler(sprExemptIncome_Leave);
                System.Windows.Forms.MouseEventHandler value_MouseDown = new System.Windows.Forms.MouseEventHandler(sprExemptIncome_MouseDown);
                if (_sprExemptIncome != null)
                {
                    _sprExemptIncome.Advance -= value_Advance;
                    _sprExemptIncome.Change -= value_Change;
                    _sprExemptIncome.Enter -= value_Enter;
                    _sprExemptIncome.Leave -= value_Leave;
                    _sprExemptIncome.MouseDown -= value_MouseDown;
                }
                _sprExemptIncome = value;
                if (_sprExemptIncome != null)
                {
                    _sprExemptIncome.Advance += value_Advance;
                    _sprExemptIncome.Change += value_Change;
                    _sprExemptIncome.Enter += value_Enter;
                    _sprExemptIncome.Leave += value_Leave;
                    _sprExemptIncome.MouseDown += value_MouseDown;
                }
            }
        }
        private FarPoint.Win.Spread.SheetView _sprExemptIncome_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView sprExemptIncome_Sheet1
        {
            get { return _sprExemptIncome_Sheet1; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprExemptIncome_Sheet1 = value;
            }
        }
        private System.Windows.Forms.Label _Label15;
        internal virtual System.Windows.Forms.Label Label15
        {
            get { return _Label15; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label15 = value;
            }
        }
        private System.Windows.Forms.TextBox _txtTDS26QC;
        internal virtual System.Windows.Forms.TextBox txtTDS26QC
        {
            get { return _txtTDS26QC; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTDS26QC = value;
            }
        }
        private FarPoint.Win.Spread.FpSpread _sprTDS26QC;
        internal virtual FarPoint.Win.Spread.FpSpread sprTDS26QC
        {
            get { return _sprTDS26QC; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler value_Change = new FarPoint.Win.Spread.ChangeEventHandler(sprTDS26QC_Change);
                System.Windows.Forms.MouseEventHandler value_MouseDown = new System.Windows.Forms.MouseEventHandler(sprTDS26QC_MouseDown);
                FarPoint.Win.Spread.AdvanceEventHandler value_Advance = new FarPoint.Win.Spread.AdvanceEventHandler(sprTDS26QC_Advance);

                FarPoint.Win.Spread.EditorNotifyEventHandler value_EditChange = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprTDS26QC_EditChange);

                if (_sprTDS26QC != null)
                {
                    _sprTDS26QC.Change -= value_Change;
                    _sprTDS26QC.MouseDown -= value_MouseDown;
                    _sprTDS26QC.Advance -= value_Advance;

                    _sprTDS26QC.EditChange -= value_EditChange;

                }
                _sprTDS26QC = value;
                if (_sprTDS26QC != null)
                {
                    _sprTDS26QC.Change += value_Change;
                    _sprTDS26QC.MouseDown += value_MouseDown;
                    _sprTDS26QC.Advance += value_Advance;

                    _sprTDS26QC.EditChange += value_EditChange;

                }
            }
        }
        private FarPoint.Win.Spread.SheetView _sprTDS26QC_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView sprTDS26QC_Sheet1
        {
            get { return _sprTDS26QC_Sheet1; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprTDS26QC_Sheet1 = value;
            }
        }
        private System.Windows.Forms.Label _Label87;
        internal virtual System.Windows.Forms.Label Label87
        {
            get { return _Label87; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label87 = value;
            }
        }
        private System.Windows.Forms.TextBox _txtMobCon;
        internal virtual System.Windows.Forms.TextBox txtMobCon
        {
            get { return _txtMobCon; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtMobCon = value;
            }
        }
        private System.Windows.Forms.TextBox _txtMobCon1;
        internal virtual System.Windows.Forms.TextBox txtMobCon1
        {
            get { return _txtMobCon1; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtMobCon1 = value;
            }
        }
        private System.Windows.Forms.Button _btnBussMaster;
        internal virtual System.Windows.Forms.Button btnBussMaster
        {
            get { return _btnBussMaster; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_Click = new System.EventHandler(btnBussMaster_Click);
                if (_btnBussMaster != null)
                {
                    _btnBussMaster.Click -= value_Click;
                }
                _btnBussMaster = value;
                if (_btnBussMaster != null)
                {
                    _btnBussMaster.Click += value_Click;
                }
            }
        }
        private FarPoint.Win.Spread.FpSpread _sprGST;
        internal virtual FarPoint.Win.Spread.FpSpread sprGST
        {
            get { return _sprGST; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler value_Change = new FarPoint.Win.Spread.ChangeEventHandler(sprGST_Change);
                FarPoint.Win.Spread.AdvanceEventHandler value_Advance = new FarPoint.Win.Spread.AdvanceEventHandler(sprGST_Advance);
                FarPoint.Win.Spread.AnnotationModeEndingEventHandler value_AnnotationModeEnding = new FarPoint.Win.Spread.AnnotationModeEndingEventHandler(sprGST_AnnotationModeEnding);
                System.Windows.Forms.MouseEventHandler value_MouseDown = new System.Windows.Forms.MouseEventHandler(sprGST_MouseDown);
                if (_sprGST != null)
                {
                    _sprGST.Change -= value_Change;
                    _sprGST.Advance -= value_Advance;
                    _sprGST.AnnotationModeEnding -= value_AnnotationModeEnding;
                    _sprGST.MouseDown -= value_MouseDown;
                }
                _sprGST = value;
                if (_sprGST != null)
                {
                    _sprGST.Change += value_Change;
                    _sprGST.Advance += value_Advance;
                    _sprGST.AnnotationModeEnding += value_AnnotationModeEnding;
                    _sprGST.MouseDown += value_MouseDown;
                }
            }
        }
        private FarPoint.Win.Spread.SheetView _sprGST_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView sprGST_Sheet1
        {
            get { return _sprGST_Sheet1; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprGST_Sheet1 = value;
            }
        }
        private System.Windows.Forms.ComboBox _cboCapacity;
        internal virtual System.Windows.Forms.ComboBox cboCapacity
        {
            get { return _cboCapacity; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboCapacity = value;
            }
        }
        private System.Windows.Forms.Button _btnSaveToComputation;
        internal virtual System.Windows.Forms.Button btnSaveToComputation
        {
            get { return _btnSaveToComputation; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_Click = new System.EventHandler(btnSaveToComputation_Click);
                if (_btnSaveToComputation != null)
                {
                    _btnSaveToComputation.Click -= value_Click;
                }
                _btnSaveToComputation = value;
                if (_btnSaveToComputation != null)
                {
                    _btnSaveToComputation.Click += value_Click;
                }
            }
        }
        private System.Windows.Forms.TextBox _txtSalNet;
        internal virtual System.Windows.Forms.TextBox txtSalNet
        {
            get { return _txtSalNet; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_TextChanged = new System.EventHandler(txtSalNet_TextChanged);
                if (_txtSalNet != null)
                {
                    _txtSalNet.TextChanged -= value_TextChanged;
                }
                _txtSalNet = value;
                if (_txtSalNet != null)
                {
                    _txtSalNet.TextChanged += value_TextChanged;
                }
            }
        }
        private System.Windows.Forms.TextBox _txtSal16iiDed;
        internal virtual System.Windows.Forms.TextBox txtSal16iiDed
        {
            get { return _txtSal16iiDed; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_TextChanged = new System.EventHandler(txtSalNet_TextChanged);
                if (_txtSal16iiDed != null)
                {
                    _txtSal16iiDed.TextChanged -= value_TextChanged;
                }
                _txtSal16iiDed = value;
                if (_txtSal16iiDed != null)
                {
                    _txtSal16iiDed.TextChanged += value_TextChanged;
                }
            }
        }
        private System.Windows.Forms.TextBox _txtSal16iiiDed;
        internal virtual System.Windows.Forms.TextBox txtSal16iiiDed
        {
            get { return _txtSal16iiiDed; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_TextChanged = new System.EventHandler(txtSalNet_TextChanged);
                if (_txtSal16iiiDed != null)
                {
                    _txtSal16iiiDed.TextChanged -= value_TextChanged;
                }
                _txtSal16iiiDed = value;
                if (_txtSal16iiiDed != null)
                {
                    _txtSal16iiiDed.TextChanged += value_TextChanged;
                }
            }
        }
        private System.Windows.Forms.Label _Label29;
        internal virtual System.Windows.Forms.Label Label29
        {
            get { return _Label29; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label29 = value;
            }
        }
        private System.Windows.Forms.Label _Label131;
        internal virtual System.Windows.Forms.Label Label131
        {
            get { return _Label131; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label131 = value;
            }
        }
        private System.Windows.Forms.Label _Label132;
        internal virtual System.Windows.Forms.Label Label132
        {
            get { return _Label132; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label132 = value;
            }
        }
        private System.Windows.Forms.Label _Label133;
        internal virtual System.Windows.Forms.Label Label133
        {
            get { return _Label133; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label133 = value;
            }
        }
        private System.Windows.Forms.TextBox _txtSalLieu;
        internal virtual System.Windows.Forms.TextBox txtSalLieu
        {
            get { return _txtSalLieu; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_TextChanged = new System.EventHandler(txtSal_TextChanged);
                if (_txtSalLieu != null)
                {
                    _txtSalLieu.TextChanged -= value_TextChanged;
                }
                _txtSalLieu = value;
                if (_txtSalLieu != null)
                {
                    _txtSalLieu.TextChanged += value_TextChanged;
                }
            }
        }
        private System.Windows.Forms.TextBox _txtSalAllow;
        internal virtual System.Windows.Forms.TextBox txtSalAllow
        {
            get { return _txtSalAllow; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_TextChanged = new System.EventHandler(txtSal_TextChanged);
                if (_txtSalAllow != null)
                {
                    _txtSalAllow.TextChanged -= value_TextChanged;
                }
                _txtSalAllow = value;
                if (_txtSalAllow != null)
                {
                    _txtSalAllow.TextChanged += value_TextChanged;
                }
            }
        }
        private System.Windows.Forms.TextBox _txtSalPer;
        internal virtual System.Windows.Forms.TextBox txtSalPer
        {
            get { return _txtSalPer; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_TextChanged = new System.EventHandler(txtSal_TextChanged);
                if (_txtSalPer != null)
                {
                    _txtSalPer.TextChanged -= value_TextChanged;
                }
                _txtSalPer = value;
                if (_txtSalPer != null)
                {
                    _txtSalPer.TextChanged += value_TextChanged;
                }
            }
        }
        private System.Windows.Forms.TextBox _txtSal16iaDed;
        internal virtual System.Windows.Forms.TextBox txtSal16iaDed
        {
            get { return _txtSal16iaDed; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_TextChanged = new System.EventHandler(txtSalNet_TextChanged);
                if (_txtSal16iaDed != null)
                {
                    _txtSal16iaDed.TextChanged -= value_TextChanged;
                }
                _txtSal16iaDed = value;
                if (_txtSal16iaDed != null)
                {
                    _txtSal16iaDed.TextChanged += value_TextChanged;
                }
            }
        }
        private System.Windows.Forms.TextBox _txtSal;
        internal virtual System.Windows.Forms.TextBox txtSal
        {
            get { return _txtSal; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_TextChanged = new System.EventHandler(txtSal_TextChanged);
                if (_txtSal != null)
                {
                    _txtSal.TextChanged -= value_TextChanged;
                }
                _txtSal = value;
                if (_txtSal != null)
                {
                    _txtSal.TextChanged += value_TextChanged;
                }
            }
        }
    }
}
