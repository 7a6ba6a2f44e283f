using System;
using System.Runtime.CompilerServices;

namespace ElveTra
{
    public partial class frmITR1U_25 : System.Windows.Forms.Form
    {
        internal virtual System.Windows.Forms.TextBox txtParents
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtParents;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                EventHandler eventHandler = new EventHandler(txtSelfAndFamily_TextChanged);
                if (_txtParents != null)
                {
                    _txtParents.TextChanged -= eventHandler;
                }

                _txtParents = value;
                if (_txtParents != null)
                {
                    _txtParents.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtDeduction
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtDeduction;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                _txtDeduction = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboNewTaxRegime
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _cboNewTaxRegime;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                _cboNewTaxRegime = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label62
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label62;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                _Label62 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label315
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label315;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                _Label315 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprOSAccruDtls
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprOSAccruDtls;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                _sprOSAccruDtls = value;
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprOSAccruDtls_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprOSAccruDtls_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                _sprOSAccruDtls_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprTxPayment
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprTxPayment;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler eventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprTxPayment_Advance);
                FarPoint.Win.Spread.ChangeEventHandler eventHandler1 = new FarPoint.Win.Spread.ChangeEventHandler(sprTxPayment_Change);
                System.Windows.Forms.MouseEventHandler eventHandler2 = new System.Windows.Forms.MouseEventHandler(sprTxPayment_MouseDown);
                if (_sprTxPayment != null)
                {
                    _sprTxPayment.Advance -= eventHandler;
                    _sprTxPayment.Change -= eventHandler1;
                    _sprTxPayment.MouseDown -= eventHandler2;
                }

                _sprTxPayment = value;
                if (_sprTxPayment != null)
                {
                    _sprTxPayment.Advance += eventHandler;
                    _sprTxPayment.Change += eventHandler1;
                    _sprTxPayment.MouseDown += eventHandler2;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprTxPayment_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprTxPayment_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                _sprTxPayment_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboclauseiv7provisio139i
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _cboclauseiv7provisio139i;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                _cboclauseiv7provisio139i = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label93
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label93;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                _Label93 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprclauseiv7provisio139iType
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprclauseiv7provisio139iType;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                System.Windows.Forms.MouseEventHandler eventHandler = new System.Windows.Forms.MouseEventHandler(sprclauseiv7provisio139iType_MouseDown);
                FarPoint.Win.Spread.AdvanceEventHandler eventHandler1 = new FarPoint.Win.Spread.AdvanceEventHandler(sprclauseiv7provisio139iType_Advance);
                if (_sprclauseiv7provisio139iType != null)
                {
                    _sprclauseiv7provisio139iType.MouseDown -= eventHandler;
                    _sprclauseiv7provisio139iType.Advance -= eventHandler1;
                }

                _sprclauseiv7provisio139iType = value;
                if (_sprclauseiv7provisio139iType != null)
                {
                    _sprclauseiv7provisio139iType.MouseDown += eventHandler;
                    _sprclauseiv7provisio139iType.Advance += eventHandler1;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprclauseiv7provisio139iType_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprclauseiv7provisio139iType_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                _sprclauseiv7provisio139iType_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprSal89A
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprSal89A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler eventHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprSal89A_Change);
                FarPoint.Win.Spread.AdvanceEventHandler eventHandler1 = new FarPoint.Win.Spread.AdvanceEventHandler(sprSal89A_Advance);
                System.Windows.Forms.MouseEventHandler eventHandler2 = new System.Windows.Forms.MouseEventHandler(sprSal89A_MouseDown);
                if (_sprSal89A != null)
                {
                    _sprSal89A.Change -= eventHandler;
                    _sprSal89A.Advance -= eventHandler1;
                    _sprSal89A.MouseDown -= eventHandler2;
                }

                _sprSal89A = value;
                if (_sprSal89A != null)
                {
                    _sprSal89A.Change += eventHandler;
                    _sprSal89A.Advance += eventHandler1;
                    _sprSal89A.MouseDown += eventHandler2;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSal89A_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprSal89A_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                _sprSal89A_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSalNotified89A
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtSalNotified89A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                EventHandler eventHandler = new EventHandler(txtSal_TextChanged);
                if (_txtSalNotified89A != null)
                {
                    _txtSalNotified89A.TextChanged -= eventHandler;
                }

                _txtSalNotified89A = value;
                if (_txtSalNotified89A != null)
                {
                    _txtSalNotified89A.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label59
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label59;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                _Label59 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSalOthNotified89A
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtSalOthNotified89A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                EventHandler eventHandler = new EventHandler(txtSal_TextChanged);
                if (_txtSalOthNotified89A != null)
                {
                    _txtSalOthNotified89A.TextChanged -= eventHandler;
                }

                _txtSalOthNotified89A = value;
                if (_txtSalOthNotified89A != null)
                {
                    _txtSalOthNotified89A.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label124
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label124;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                _Label124 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtIncreliefus89A
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtIncreliefus89A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                EventHandler eventHandler = new EventHandler(txtSal_TextChanged);
                if (_txtIncreliefus89A != null)
                {
                    _txtIncreliefus89A.TextChanged -= eventHandler;
                }

                _txtIncreliefus89A = value;
                if (_txtIncreliefus89A != null)
                {
                    _txtIncreliefus89A.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label126
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label126;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                _Label126 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtIncreliefus89AOS
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtIncreliefus89AOS;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                EventHandler eventHandler = new EventHandler(txtDed57iia_TextChanged);
                if (_txtIncreliefus89AOS != null)
                {
                    _txtIncreliefus89AOS.TextChanged -= eventHandler;
                }

                _txtIncreliefus89AOS = value;
                if (_txtIncreliefus89AOS != null)
                {
                    _txtIncreliefus89AOS.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label127
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label127;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                _Label127 = value;
            }
        }

        internal virtual System.Windows.Forms.Label lblITR1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _lblITR1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                _lblITR1 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboNewregmOUT
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _cboNewregmOUT;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                _cboNewregmOUT = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                _Label1 = value;
            }
        }

        internal virtual System.Windows.Forms.PictureBox piclocknewregime
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _piclocknewregime;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                EventHandler eventHandler = new EventHandler(piclocknewregime_Click);
                if (_piclocknewregime != null)
                {
                    _piclocknewregime.Click -= eventHandler;
                }

                _piclocknewregime = value;
                if (_piclocknewregime != null)
                {
                    _piclocknewregime.Click += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label474
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label474;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                _Label474 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread spr80DD
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _spr80DD;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler eventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(spr80DD_Advance);
                EventHandler eventHandler1 = new EventHandler(spr80DD_Enter);
                EventHandler eventHandler2 = new EventHandler(spr80DD_Leave);
                System.Windows.Forms.MouseEventHandler eventHandler3 = new System.Windows.Forms.MouseEventHandler(spr80DD_MouseDown);
                if (_spr80DD != null)
                {
                    _spr80DD.Advance -= eventHandler;
                    _spr80DD.Enter -= eventHandler1;
                    _spr80DD.Leave -= eventHandler2;
                    _spr80DD.MouseDown -= eventHandler3;
                }

                _spr80DD = value;
                if (_spr80DD != null)
                {
                    _spr80DD.Advance += eventHandler;
                    _spr80DD.Enter += eventHandler1;
                    _spr80DD.Leave += eventHandler2;
                    _spr80DD.MouseDown += eventHandler3;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView spr80DD_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _spr80DD_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                _spr80DD_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txt80GGCOther
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txt80GGCOther;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                _txt80GGCOther = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txt80GGCCash
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txt80GGCCash;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                _txt80GGCCash = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txt80GGCeligibleamt
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txt80GGCeligibleamt;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                _txt80GGCeligibleamt = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txt80GGCTotal
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txt80GGCTotal;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                _txt80GGCTotal = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label473
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label473;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                _Label473 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread spr80GGC
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _spr80GGC;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler eventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(spr80GGC_Advance);
                System.Windows.Forms.MouseEventHandler eventHandler1 = new System.Windows.Forms.MouseEventHandler(spr80GGC_MouseDown);
                EventHandler eventHandler2 = new EventHandler(spr80GGC_Leave);
                EventHandler eventHandler3 = new EventHandler(spr80GGC_Enter);
                FarPoint.Win.Spread.ChangeEventHandler eventHandler4 = new FarPoint.Win.Spread.ChangeEventHandler(spr80GGC_Change);
                if (_spr80GGC != null)
                {
                    _spr80GGC.Advance -= eventHandler;
                    _spr80GGC.MouseDown -= eventHandler1;
                    _spr80GGC.Leave -= eventHandler2;
                    _spr80GGC.Enter -= eventHandler3;
                    _spr80GGC.Change -= eventHandler4;
                }

                _spr80GGC = value;
                if (_spr80GGC != null)
                {
                    _spr80GGC.Advance += eventHandler;
                    _spr80GGC.MouseDown += eventHandler1;
                    _spr80GGC.Leave += eventHandler2;
                    _spr80GGC.Enter += eventHandler3;
                    _spr80GGC.Change += eventHandler4;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView spr80GGC_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _spr80GGC_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                _spr80GGC_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label480
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label480;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                _Label480 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread spr80U
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _spr80U;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler eventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(spr80U_Advance);
                EventHandler eventHandler1 = new EventHandler(spr80U_Enter);
                EventHandler eventHandler2 = new EventHandler(spr80U_Leave);
                System.Windows.Forms.MouseEventHandler eventHandler3 = new System.Windows.Forms.MouseEventHandler(spr80U_MouseDown);
                if (_spr80U != null)
                {
                    _spr80U.Advance -= eventHandler;
                    _spr80U.Enter -= eventHandler1;
                    _spr80U.Leave -= eventHandler2;
                    _spr80U.MouseDown -= eventHandler3;
                }

                _spr80U = value;
                if (_spr80U != null)
                {
                    _spr80U.Advance += eventHandler;
                    _spr80U.Enter += eventHandler1;
                    _spr80U.Leave += eventHandler2;
                    _spr80U.MouseDown += eventHandler3;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView spr80U_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _spr80U_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                _spr80U_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboITRDueDate
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _cboITRDueDate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                _cboITRDueDate = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label466
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label466;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                _Label466 = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkprintdate
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _chkprintdate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                _chkprintdate = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox ChkuploadITR
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _ChkuploadITR;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                _ChkuploadITR = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkPDF
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _chkPDF;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                _chkPDF = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label129
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label129;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                _Label129 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtLTCG112A
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtLTCG112A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                EventHandler eventHandler = new EventHandler(txtSalIncome_TextChanged);
                EventHandler eventHandler1 = new EventHandler(txtLTCG112A_TextChanged);
                if (_txtLTCG112A != null)
                {
                    _txtLTCG112A.TextChanged -= eventHandler;
                    _txtLTCG112A.TextChanged -= eventHandler1;
                }

                _txtLTCG112A = value;
                if (_txtLTCG112A != null)
                {
                    _txtLTCG112A.TextChanged += eventHandler;
                    _txtLTCG112A.TextChanged += eventHandler1;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtCGCost
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtCGCost;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                _txtCGCost = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtCGSale
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtCGSale;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                _txtCGSale = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label61
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label61;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                _Label61 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label99
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label99;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                _Label99 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label128
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label128;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                _Label128 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label193
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label193;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                _Label193 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprHRACalculation
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprHRACalculation;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler eventHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprHRACalculation_Change);
                if (_sprHRACalculation != null)
                {
                    _sprHRACalculation.Change -= eventHandler;
                }

                _sprHRACalculation = value;
                if (_sprHRACalculation != null)
                {
                    _sprHRACalculation.Change += eventHandler;
                }
            }
        }
    }
}
