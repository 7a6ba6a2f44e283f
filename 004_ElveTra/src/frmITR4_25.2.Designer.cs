using System;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR4_25 : System.Windows.Forms.Form
    {
        internal virtual TextBox txtFinSundryCre
        {
            get
            {
                return _txtFinSundryCre;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = this.txtFinPartner_TextChanged;
                if (_txtFinSundryCre != null)
                {
                    _txtFinSundryCre.TextChanged -= value2;
                }
                _txtFinSundryCre = value;
                if (_txtFinSundryCre != null)
                {
                    _txtFinSundryCre.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtFinLia
        {
            get
            {
                return _txtFinLia;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = this.txtFinPartner_TextChanged;
                if (_txtFinLia != null)
                {
                    _txtFinLia.TextChanged -= value2;
                }
                _txtFinLia = value;
                if (_txtFinLia != null)
                {
                    _txtFinLia.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtFinTotCapi
        {
            get
            {
                return _txtFinTotCapi;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtFinTotCapi = value;
            }
        }

        internal virtual TextBox txtFinFixed
        {
            get
            {
                return _txtFinFixed;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = this.txtFinFixed_TextChanged;
                if (_txtFinFixed != null)
                {
                    _txtFinFixed.TextChanged -= value2;
                }
                _txtFinFixed = value;
                if (_txtFinFixed != null)
                {
                    _txtFinFixed.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtFinPartner
        {
            get
            {
                return _txtFinPartner;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = this.txtFinPartner_TextChanged;
                if (_txtFinPartner != null)
                {
                    _txtFinPartner.TextChanged -= value2;
                }
                _txtFinPartner = value;
                if (_txtFinPartner != null)
                {
                    _txtFinPartner.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label157
        {
            get
            {
                return _Label157;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label157 = value;
            }
        }

        internal virtual Label Label156
        {
            get
            {
                return _Label156;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label156 = value;
            }
        }

        internal virtual Label Label155
        {
            get
            {
                return _Label155;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label155 = value;
            }
        }

        internal virtual Label Label154
        {
            get
            {
                return _Label154;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label154 = value;
            }
        }

        internal virtual Label Label153
        {
            get
            {
                return _Label153;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label153 = value;
            }
        }

        internal virtual Label Label152
        {
            get
            {
                return _Label152;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label152 = value;
            }
        }

        internal virtual Label Label151
        {
            get
            {
                return _Label151;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label151 = value;
            }
        }

        internal virtual Label Label150
        {
            get
            {
                return _Label150;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label150 = value;
            }
        }

        internal virtual Label Label92
        {
            get
            {
                return _Label92;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label92 = value;
            }
        }

        internal virtual TextBox txtFinInventory
        {
            get
            {
                return _txtFinInventory;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = this.txtFinFixed_TextChanged;
                if (_txtFinInventory != null)
                {
                    _txtFinInventory.TextChanged -= value2;
                }
                _txtFinInventory = value;
                if (_txtFinInventory != null)
                {
                    _txtFinInventory.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtFinDebtors
        {
            get
            {
                return _txtFinDebtors;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = this.txtFinFixed_TextChanged;
                if (_txtFinDebtors != null)
                {
                    _txtFinDebtors.TextChanged -= value2;
                }
                _txtFinDebtors = value;
                if (_txtFinDebtors != null)
                {
                    _txtFinDebtors.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtFinBankBalance
        {
            get
            {
                return _txtFinBankBalance;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = this.txtFinFixed_TextChanged;
                EventHandler value3 = this.txtFinFixed_TextChanged;
                if (_txtFinBankBalance != null)
                {
                    _txtFinBankBalance.TextChanged -= value2;
                    _txtFinBankBalance.TextChanged -= value3;
                }
                _txtFinBankBalance = value;
                if (_txtFinBankBalance != null)
                {
                    _txtFinBankBalance.TextChanged += value2;
                    _txtFinBankBalance.TextChanged += value3;
                }
            }
        }

        internal virtual TextBox txtFinCash
        {
            get
            {
                return _txtFinCash;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = this.txtFinFixed_TextChanged;
                if (_txtFinCash != null)
                {
                    _txtFinCash.TextChanged -= value2;
                }
                _txtFinCash = value;
                if (_txtFinCash != null)
                {
                    _txtFinCash.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtFinLoans
        {
            get
            {
                return _txtFinLoans;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = this.txtFinFixed_TextChanged;
                if (_txtFinLoans != null)
                {
                    _txtFinLoans.TextChanged -= value2;
                }
                _txtFinLoans = value;
                if (_txtFinLoans != null)
                {
                    _txtFinLoans.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtFinOtherAsset
        {
            get
            {
                return _txtFinOtherAsset;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = this.txtFinFixed_TextChanged;
                if (_txtFinOtherAsset != null)
                {
                    _txtFinOtherAsset.TextChanged -= value2;
                }
                _txtFinOtherAsset = value;
                if (_txtFinOtherAsset != null)
                {
                    _txtFinOtherAsset.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtFinTotAsset
        {
            get
            {
                return _txtFinTotAsset;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtFinTotAsset = value;
            }
        }

        internal virtual TextBox txtGSTTot
        {
            get
            {
                return _txtGSTTot;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtGSTTot = value;
            }
        }

        internal virtual Label Label68
        {
            get
            {
                return _Label68;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label68 = value;
            }
        }

        internal virtual Label Label67
        {
            get
            {
                return _Label67;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label67 = value;
            }
        }

        internal virtual Label Label69
        {
            get
            {
                return _Label69;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label69 = value;
            }
        }

        internal virtual TextBox txtExemptOth
        {
            get
            {
                return _txtExemptOth;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtExemptOth = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprExemptIncome
        {
            get
            {
                return _sprExemptIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value2 = this.sprExemptIncome_Advance;
                FarPoint.Win.Spread.ChangeEventHandler value3 = this.sprExemptIncome_Change;
                EventHandler value4 = this.sprExemptIncome_Enter;
                EventHandler value5 = this.sprExemptIncome_Leave;
                MouseEventHandler value6 = this.sprExemptIncome_MouseDown;
                if (_sprExemptIncome != null)
                {
                    _sprExemptIncome.Advance -= value2;
                    _sprExemptIncome.Change -= value3;
                    _sprExemptIncome.Enter -= value4;
                    _sprExemptIncome.Leave -= value5;
                    _sprExemptIncome.MouseDown -= value6;
                }
                _sprExemptIncome = value;
                if (_sprExemptIncome != null)
                {
                    _sprExemptIncome.Advance += value2;
                    _sprExemptIncome.Change += value3;
                    _sprExemptIncome.Enter += value4;
                    _sprExemptIncome.Leave += value5;
                    _sprExemptIncome.MouseDown += value6;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprExemptIncome_Sheet1
        {
            get
            {
                return _sprExemptIncome_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprExemptIncome_Sheet1 = value;
            }
        }

        internal virtual Label Label15
        {
            get
            {
                return _Label15;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label15 = value;
            }
        }

        internal virtual TextBox txtTDS26QC
        {
            get
            {
                return _txtTDS26QC;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTDS26QC = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprTDS26QC
        {
            get
            {
                return _sprTDS26QC;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler value2 = this.sprTDS26QC_Change;
                MouseEventHandler value3 = this.sprTDS26QC_MouseDown;
                FarPoint.Win.Spread.AdvanceEventHandler value4 = this.sprTDS26QC_Advance;
                FarPoint.Win.Spread.EditorNotifyEventHandler value5 = this.sprTDS26QC_EditChange;
                if (_sprTDS26QC != null)
                {
                    _sprTDS26QC.Change -= value2;
                    _sprTDS26QC.MouseDown -= value3;
                    _sprTDS26QC.Advance -= value4;
                    _sprTDS26QC.EditChange -= value5;
                }
                _sprTDS26QC = value;
                if (_sprTDS26QC != null)
                {
                    _sprTDS26QC.Change += value2;
                    _sprTDS26QC.MouseDown += value3;
                    _sprTDS26QC.Advance += value4;
                    _sprTDS26QC.EditChange += value5;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprTDS26QC_Sheet1
        {
            get
            {
                return _sprTDS26QC_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprTDS26QC_Sheet1 = value;
            }
        }

        internal virtual Label Label87
        {
            get
            {
                return _Label87;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label87 = value;
            }
        }

        internal virtual TextBox txtMobCon
        {
            get
            {
                return _txtMobCon;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtMobCon = value;
            }
        }

        internal virtual TextBox txtMobCon1
        {
            get
            {
                return _txtMobCon1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtMobCon1 = value;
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
                EventHandler value2 = this.btnBussMaster_Click;
                if (_btnBussMaster != null)
                {
                    _btnBussMaster.Click -= value2;
                }
                _btnBussMaster = value;
                if (_btnBussMaster != null)
                {
                    _btnBussMaster.Click += value2;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprGST
        {
            get
            {
                return _sprGST;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler value2 = this.sprGST_Change;
                FarPoint.Win.Spread.AdvanceEventHandler value3 = this.sprGST_Advance;
                FarPoint.Win.Spread.AnnotationModeEndingEventHandler value4 = this.sprGST_AnnotationModeEnding;
                MouseEventHandler value5 = this.sprGST_MouseDown;
                if (_sprGST != null)
                {
                    _sprGST.Change -= value2;
                    _sprGST.Advance -= value3;
                    _sprGST.AnnotationModeEnding -= value4;
                    _sprGST.MouseDown -= value5;
                }
                _sprGST = value;
                if (_sprGST != null)
                {
                    _sprGST.Change += value2;
                    _sprGST.Advance += value3;
                    _sprGST.AnnotationModeEnding += value4;
                    _sprGST.MouseDown += value5;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprGST_Sheet1
        {
            get
            {
                return _sprGST_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprGST_Sheet1 = value;
            }
        }

        internal virtual ComboBox cboCapacity
        {
            get
            {
                return _cboCapacity;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboCapacity = value;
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
                EventHandler value2 = this.btnSaveToComputation_Click;
                if (_btnSaveToComputation != null)
                {
                    _btnSaveToComputation.Click -= value2;
                }
                _btnSaveToComputation = value;
                if (_btnSaveToComputation != null)
                {
                    _btnSaveToComputation.Click += value2;
                }
            }
        }

        internal virtual TextBox txtSalNet
        {
            get
            {
                return _txtSalNet;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = this.txtSalNet_TextChanged;
                if (_txtSalNet != null)
                {
                    _txtSalNet.TextChanged -= value2;
                }
                _txtSalNet = value;
                if (_txtSalNet != null)
                {
                    _txtSalNet.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtSal16iiDed
        {
            get
            {
                return _txtSal16iiDed;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = this.txtSalNet_TextChanged;
                if (_txtSal16iiDed != null)
                {
                    _txtSal16iiDed.TextChanged -= value2;
                }
                _txtSal16iiDed = value;
                if (_txtSal16iiDed != null)
                {
                    _txtSal16iiDed.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtSal16iiiDed
        {
            get
            {
                return _txtSal16iiiDed;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = this.txtSalNet_TextChanged;
                if (_txtSal16iiiDed != null)
                {
                    _txtSal16iiiDed.TextChanged -= value2;
                }
                _txtSal16iiiDed = value;
                if (_txtSal16iiiDed != null)
                {
                    _txtSal16iiiDed.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label29
        {
            get
            {
                return _Label29;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label29 = value;
            }
        }

        internal virtual Label Label131
        {
            get
            {
                return _Label131;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label131 = value;
            }
        }

        internal virtual Label Label132
        {
            get
            {
                return _Label132;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label132 = value;
            }
        }

        internal virtual Label Label133
        {
            get
            {
                return _Label133;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label133 = value;
            }
        }

        internal virtual TextBox txtSalLieu
        {
            get
            {
                return _txtSalLieu;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = this.txtSal_TextChanged;
                if (_txtSalLieu != null)
                {
                    _txtSalLieu.TextChanged -= value2;
                }
                _txtSalLieu = value;
                if (_txtSalLieu != null)
                {
                    _txtSalLieu.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtSalAllow
        {
            get
            {
                return _txtSalAllow;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = this.txtSal_TextChanged;
                if (_txtSalAllow != null)
                {
                    _txtSalAllow.TextChanged -= value2;
                }
                _txtSalAllow = value;
                if (_txtSalAllow != null)
                {
                    _txtSalAllow.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtSalPer
        {
            get
            {
                return _txtSalPer;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = this.txtSal_TextChanged;
                if (_txtSalPer != null)
                {
                    _txtSalPer.TextChanged -= value2;
                }
                _txtSalPer = value;
                if (_txtSalPer != null)
                {
                    _txtSalPer.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtSal16iaDed
        {
            get
            {
                return _txtSal16iaDed;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = this.txtSalNet_TextChanged;
                if (_txtSal16iaDed != null)
                {
                    _txtSal16iaDed.TextChanged -= value2;
                }
                _txtSal16iaDed = value;
                if (_txtSal16iaDed != null)
                {
                    _txtSal16iaDed.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtSal
        {
            get
            {
                return _txtSal;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = this.txtSal_TextChanged;
                if (_txtSal != null)
                {
                    _txtSal.TextChanged -= value2;
                }
                _txtSal = value;
                if (_txtSal != null)
                {
                    _txtSal.TextChanged += value2;
                }
            }
        }
    }
}
