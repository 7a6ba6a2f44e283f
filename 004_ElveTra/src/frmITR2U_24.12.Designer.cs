using System;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
    public partial class frmITR2U_24 : System.Windows.Forms.Form
    {
        private global::System.Windows.Forms.TextBox _txtPrevHlthChckUpSlfFamSrCtzn;

        internal virtual global::System.Windows.Forms.TextBox txtPrevHlthChckUpSlfFamSrCtzn
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._txtPrevHlthChckUpSlfFamSrCtzn;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtHlthInsPremSlfFamSrCtzn_TextChanged);
                global::System.Windows.Forms.TextBox txtPrevHlthChckUpSlfFamSrCtzn = this._txtPrevHlthChckUpSlfFamSrCtzn;
                if (txtPrevHlthChckUpSlfFamSrCtzn != null)
                {
                    txtPrevHlthChckUpSlfFamSrCtzn.TextChanged -= value2;
                }
                this._txtPrevHlthChckUpSlfFamSrCtzn = value;
                txtPrevHlthChckUpSlfFamSrCtzn = this._txtPrevHlthChckUpSlfFamSrCtzn;
                if (txtPrevHlthChckUpSlfFamSrCtzn != null)
                {
                    txtPrevHlthChckUpSlfFamSrCtzn.TextChanged += value2;
                }
            }
        }

        private global::System.Windows.Forms.TextBox _txtHlthInsPremSlfFamSrCtzn;

        internal virtual global::System.Windows.Forms.TextBox txtHlthInsPremSlfFamSrCtzn
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._txtHlthInsPremSlfFamSrCtzn;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtHlthInsPremSlfFamSrCtzn_TextChanged);
                global::System.Windows.Forms.TextBox txtHlthInsPremSlfFamSrCtzn = this._txtHlthInsPremSlfFamSrCtzn;
                if (txtHlthInsPremSlfFamSrCtzn != null)
                {
                    txtHlthInsPremSlfFamSrCtzn.TextChanged -= value2;
                }
                this._txtHlthInsPremSlfFamSrCtzn = value;
                txtHlthInsPremSlfFamSrCtzn = this._txtHlthInsPremSlfFamSrCtzn;
                if (txtHlthInsPremSlfFamSrCtzn != null)
                {
                    txtHlthInsPremSlfFamSrCtzn.TextChanged += value2;
                }
            }
        }

        private global::System.Windows.Forms.TextBox _txtPrevHlthChckUpSlfFam;

        internal virtual global::System.Windows.Forms.TextBox txtPrevHlthChckUpSlfFam
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._txtPrevHlthChckUpSlfFam;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtHealthInsPremSlfFam_TextChanged);
                global::System.Windows.Forms.TextBox txtPrevHlthChckUpSlfFam = this._txtPrevHlthChckUpSlfFam;
                if (txtPrevHlthChckUpSlfFam != null)
                {
                    txtPrevHlthChckUpSlfFam.TextChanged -= value2;
                }
                this._txtPrevHlthChckUpSlfFam = value;
                txtPrevHlthChckUpSlfFam = this._txtPrevHlthChckUpSlfFam;
                if (txtPrevHlthChckUpSlfFam != null)
                {
                    txtPrevHlthChckUpSlfFam.TextChanged += value2;
                }
            }
        }

        private global::System.Windows.Forms.TextBox _txtHealthInsPremSlfFam;

        internal virtual global::System.Windows.Forms.TextBox txtHealthInsPremSlfFam
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._txtHealthInsPremSlfFam;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtHealthInsPremSlfFam_TextChanged);
                global::System.Windows.Forms.TextBox txtHealthInsPremSlfFam = this._txtHealthInsPremSlfFam;
                if (txtHealthInsPremSlfFam != null)
                {
                    txtHealthInsPremSlfFam.TextChanged -= value2;
                }
                this._txtHealthInsPremSlfFam = value;
                txtHealthInsPremSlfFam = this._txtHealthInsPremSlfFam;
                if (txtHealthInsPremSlfFam != null)
                {
                    txtHealthInsPremSlfFam.TextChanged += value2;
                }
            }
        }

        private global::System.Windows.Forms.Label _Label406;

        internal virtual global::System.Windows.Forms.Label Label406
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._Label406;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label406 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label430;

        internal virtual global::System.Windows.Forms.Label Label430
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._Label430;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label430 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label431;

        internal virtual global::System.Windows.Forms.Label Label431
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._Label431;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label431 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label432;

        internal virtual global::System.Windows.Forms.Label Label432
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._Label432;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label432 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label433;

        internal virtual global::System.Windows.Forms.Label Label433
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._Label433;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label433 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label434;

        internal virtual global::System.Windows.Forms.Label Label434
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._Label434;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label434 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label435;

        internal virtual global::System.Windows.Forms.Label Label435
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._Label435;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label435 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label436;

        internal virtual global::System.Windows.Forms.Label Label436
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._Label436;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label436 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label437;

        internal virtual global::System.Windows.Forms.Label Label437
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._Label437;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label437 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label438;

        internal virtual global::System.Windows.Forms.Label Label438
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._Label438;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label438 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label439;

        internal virtual global::System.Windows.Forms.Label Label439
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._Label439;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label439 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label440;

        internal virtual global::System.Windows.Forms.Label Label440
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._Label440;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label440 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label441;

        internal virtual global::System.Windows.Forms.Label Label441
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._Label441;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label441 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label442;

        internal virtual global::System.Windows.Forms.Label Label442
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._Label442;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label442 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label443;

        internal virtual global::System.Windows.Forms.Label Label443
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._Label443;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label443 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label444;

        internal virtual global::System.Windows.Forms.Label Label444
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._Label444;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label444 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label445;

        internal virtual global::System.Windows.Forms.Label Label445
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._Label445;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label445 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label447;

        internal virtual global::System.Windows.Forms.Label Label447
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._Label447;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label447 = value;
            }
        }

        private global::System.Windows.Forms.ComboBox _cboBankFlag;

        internal virtual global::System.Windows.Forms.ComboBox cboBankFlag
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._cboBankFlag;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._cboBankFlag = value;
            }
        }

        private global::System.Windows.Forms.Label _Label131;

        internal virtual global::System.Windows.Forms.Label Label131
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._Label131;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label131 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label306;

        internal virtual global::System.Windows.Forms.Label Label306
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._Label306;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label306 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label332;

        internal virtual global::System.Windows.Forms.Label Label332
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._Label332;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label332 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label448;

        internal virtual global::System.Windows.Forms.Label Label448
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._Label448;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label448 = value;
            }
        }
        private global::System.Windows.Forms.ComboBox _cboNewTaxRegime;

        internal virtual global::System.Windows.Forms.ComboBox cboNewTaxRegime
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._cboNewTaxRegime;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(cboNewTaxRegime_SelectedIndexChanged);
                global::System.Windows.Forms.ComboBox cboNewTaxRegime = this._cboNewTaxRegime;
                if (cboNewTaxRegime != null)
                {
                    cboNewTaxRegime.SelectedIndexChanged -= value2;
                }
                this._cboNewTaxRegime = value;
                cboNewTaxRegime = this._cboNewTaxRegime;
                if (cboNewTaxRegime != null)
                {
                    cboNewTaxRegime.SelectedIndexChanged += value2;
                }
            }
        }

        private global::System.Windows.Forms.TextBox _txtDividendsIncome;

        internal virtual global::System.Windows.Forms.TextBox txtDividendsIncome
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._txtDividendsIncome;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtDividendsIncome_TextChanged);
                global::System.Windows.Forms.TextBox txtDividendsIncome = this._txtDividendsIncome;
                if (txtDividendsIncome != null)
                {
                    txtDividendsIncome.TextChanged -= value2;
                }
                this._txtDividendsIncome = value;
                txtDividendsIncome = this._txtDividendsIncome;
                if (txtDividendsIncome != null)
                {
                    txtDividendsIncome.TextChanged += value2;
                }
            }
        }
        private global::System.Windows.Forms.TextBox _txtDividend22e;

        internal virtual global::System.Windows.Forms.TextBox txtDividend22e
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._txtDividend22e;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtDividend22e_TextChanged);
                global::System.Windows.Forms.TextBox txtDividend22e = this._txtDividend22e;
                if (txtDividend22e != null)
                {
                    txtDividend22e.TextChanged -= value2;
                }
                this._txtDividend22e = value;
                txtDividend22e = this._txtDividend22e;
                if (txtDividend22e != null)
                {
                    txtDividend22e.TextChanged += value2;
                }
            }
        }

        private global::System.Windows.Forms.Label _Label449;

        internal virtual global::System.Windows.Forms.Label Label449
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._Label449;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label449 = value;
            }
        }

        private global::System.Windows.Forms.TextBox _txtTaxDeferred17;

        internal virtual global::System.Windows.Forms.TextBox txtTaxDeferred17
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._txtTaxDeferred17;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtTaxInc17_TextChanged);
                global::System.Windows.Forms.TextBox txtTaxDeferred = this._txtTaxDeferred17;
                if (txtTaxDeferred != null)
                {
                    txtTaxDeferred.TextChanged -= value2;
                }
                this._txtTaxDeferred17 = value;
                txtTaxDeferred = this._txtTaxDeferred17;
                if (txtTaxDeferred != null)
                {
                    txtTaxDeferred.TextChanged += value2;
                }
            }
        }

        private global::System.Windows.Forms.TextBox _txtTaxInc17;

        internal virtual global::System.Windows.Forms.TextBox txtTaxInc17
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._txtTaxInc17;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtTaxInc17_TextChanged);
                global::System.Windows.Forms.TextBox txtTaxInc = this._txtTaxInc17;
                if (txtTaxInc != null)
                {
                    txtTaxInc.TextChanged -= value2;
                }
                this._txtTaxInc17 = value;
                txtTaxInc = this._txtTaxInc17;
                if (txtTaxInc != null)
                {
                    txtTaxInc.TextChanged += value2;
                }
            }
        }

        private global::System.Windows.Forms.Label _Label416;

        internal virtual global::System.Windows.Forms.Label Label416
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._Label416;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label416 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label187;

        internal virtual global::System.Windows.Forms.Label Label187
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._Label187;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label187 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label417;

        internal virtual global::System.Windows.Forms.Label Label417
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._Label417;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label417 = value;
            }
        }

        private global::System.Windows.Forms.TextBox _txtSurcharge25ofSIBeforeMarginal;

        internal virtual global::System.Windows.Forms.TextBox txtSurcharge25ofSIBeforeMarginal
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._txtSurcharge25ofSIBeforeMarginal;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtSurcharge25ofSIBeforeMarginal = value;
            }
        }

        private global::System.Windows.Forms.Label _Label418;

        internal virtual global::System.Windows.Forms.Label Label418
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._Label418;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label418 = value;
            }
        }

        private global::System.Windows.Forms.TextBox _txtSurchargeOnAboveCroreBeforeMarginal;

        internal virtual global::System.Windows.Forms.TextBox txtSurchargeOnAboveCroreBeforeMarginal
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._txtSurchargeOnAboveCroreBeforeMarginal;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtSurchargeOnAboveCroreBeforeMarginal = value;
            }
        }

        private global::System.Windows.Forms.Label _Label419;

        internal virtual global::System.Windows.Forms.Label Label419
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._Label419;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label419 = value;
            }
        }

        private global::FarPoint.Win.Spread.FpSpread _sprclauseiv7provisio139iType;

        internal virtual global::FarPoint.Win.Spread.FpSpread sprclauseiv7provisio139iType
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._sprclauseiv7provisio139iType;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprclauseiv7provisio139iType = value;
            }
        }

        private global::FarPoint.Win.Spread.SheetView _sprclauseiv7provisio139iType_Sheet1;

        internal virtual global::FarPoint.Win.Spread.SheetView sprclauseiv7provisio139iType_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._sprclauseiv7provisio139iType_Sheet1;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprclauseiv7provisio139iType_Sheet1 = value;
            }
        }

        private global::System.Windows.Forms.ComboBox _cboclauseiv7provisio139i;

        internal virtual global::System.Windows.Forms.ComboBox cboclauseiv7provisio139i
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._cboclauseiv7provisio139i;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._cboclauseiv7provisio139i = value;
            }
        }

        private global::System.Windows.Forms.Label _Label420;

        internal virtual global::System.Windows.Forms.Label Label420
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._Label420;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label420 = value;
            }
        }

        private global::System.Windows.Forms.TextBox _txtIncreliefus89A;

        internal virtual global::System.Windows.Forms.TextBox txtIncreliefus89A
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._txtIncreliefus89A;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtTotalGrossSalary_TextChanged);
                global::System.Windows.Forms.TextBox txtIncreliefus89A = this._txtIncreliefus89A;
                if (txtIncreliefus89A != null)
                {
                    txtIncreliefus89A.TextChanged -= value2;
                }
                this._txtIncreliefus89A = value;
                txtIncreliefus89A = this._txtIncreliefus89A;
                if (txtIncreliefus89A != null)
                {
                    txtIncreliefus89A.TextChanged += value2;
                }
            }
        }

        private global::System.Windows.Forms.Label _Label421;

        internal virtual global::System.Windows.Forms.Label Label421
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._Label421;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label421 = value;
            }
        }

        private global::System.Windows.Forms.TextBox _txtIntrstSec10XIISecondProviso;

        internal virtual global::System.Windows.Forms.TextBox txtIntrstSec10XIISecondProviso
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._txtIntrstSec10XIISecondProviso;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtOSbnksaving_TextChanged);
                global::System.Windows.Forms.TextBox txtIntrstSec10XIISecondProviso = this._txtIntrstSec10XIISecondProviso;
                if (txtIntrstSec10XIISecondProviso != null)
                {
                    txtIntrstSec10XIISecondProviso.TextChanged -= value2;
                }
                this._txtIntrstSec10XIISecondProviso = value;
                txtIntrstSec10XIISecondProviso = this._txtIntrstSec10XIISecondProviso;
                if (txtIntrstSec10XIISecondProviso != null)
                {
                    txtIntrstSec10XIISecondProviso.TextChanged += value2;
                }
            }
        }

        private global::System.Windows.Forms.TextBox _txtIntrstSec10XIIFirstProviso;

        internal virtual global::System.Windows.Forms.TextBox txtIntrstSec10XIIFirstProviso
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._txtIntrstSec10XIIFirstProviso;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtOSbnksaving_TextChanged);
                global::System.Windows.Forms.TextBox txtIntrstSec10XIIFirstProviso = this._txtIntrstSec10XIIFirstProviso;
                if (txtIntrstSec10XIIFirstProviso != null)
                {
                    txtIntrstSec10XIIFirstProviso.TextChanged -= value2;
                }
                this._txtIntrstSec10XIIFirstProviso = value;
                txtIntrstSec10XIIFirstProviso = this._txtIntrstSec10XIIFirstProviso;
                if (txtIntrstSec10XIIFirstProviso != null)
                {
                    txtIntrstSec10XIIFirstProviso.TextChanged += value2;
                }
            }
        }

        private global::System.Windows.Forms.TextBox _txtIntrstSec10XISecondProviso;

        internal virtual global::System.Windows.Forms.TextBox txtIntrstSec10XISecondProviso
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._txtIntrstSec10XISecondProviso;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtOSbnksaving_TextChanged);
                global::System.Windows.Forms.TextBox txtIntrstSec10XISecondProviso = this._txtIntrstSec10XISecondProviso;
                if (txtIntrstSec10XISecondProviso != null)
                {
                    txtIntrstSec10XISecondProviso.TextChanged -= value2;
                }
                this._txtIntrstSec10XISecondProviso = value;
                txtIntrstSec10XISecondProviso = this._txtIntrstSec10XISecondProviso;
                if (txtIntrstSec10XISecondProviso != null)
                {
                    txtIntrstSec10XISecondProviso.TextChanged += value2;
                }
            }
        }

        private global::System.Windows.Forms.TextBox _txtIntrstSec10XIFirstProviso;

        internal virtual global::System.Windows.Forms.TextBox txtIntrstSec10XIFirstProviso
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._txtIntrstSec10XIFirstProviso;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtOSbnksaving_TextChanged);
                global::System.Windows.Forms.TextBox txtIntrstSec10XIFirstProviso = this._txtIntrstSec10XIFirstProviso;
                if (txtIntrstSec10XIFirstProviso != null)
                {
                    txtIntrstSec10XIFirstProviso.TextChanged -= value2;
                }
                this._txtIntrstSec10XIFirstProviso = value;
                txtIntrstSec10XIFirstProviso = this._txtIntrstSec10XIFirstProviso;
                if (txtIntrstSec10XIFirstProviso != null)
                {
                    txtIntrstSec10XIFirstProviso.TextChanged += value2;
                }
            }
        }

        private global::FarPoint.Win.Spread.FpSpread _sprOS89A;

        internal virtual global::FarPoint.Win.Spread.FpSpread sprOS89A
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._sprOS89A;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler value2 = new FarPoint.Win.Spread.ChangeEventHandler(sprOS89A_Change);
                global::FarPoint.Win.Spread.FpSpread sprOS89A = this._sprOS89A;
                if (sprOS89A != null)
                {
                    sprOS89A.Change -= value2;
                }
                this._sprOS89A = value;
                sprOS89A = this._sprOS89A;
                if (sprOS89A != null)
                {
                    sprOS89A.Change += value2;
                }
            }
        }

        private global::FarPoint.Win.Spread.SheetView _sprOS89A_Sheet1;

        internal virtual global::FarPoint.Win.Spread.SheetView sprOS89A_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._sprOS89A_Sheet1;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprOS89A_Sheet1 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label426;

        internal virtual global::System.Windows.Forms.Label Label426
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._Label426;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label426 = value;
            }
        }

        private global::System.Windows.Forms.TextBox _txtOSOthNotified89A;

        internal virtual global::System.Windows.Forms.TextBox txtOSOthNotified89A
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._txtOSOthNotified89A;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtFamilyPension_TextChanged);
                global::System.Windows.Forms.TextBox txtOSOthNotified89A = this._txtOSOthNotified89A;
                if (txtOSOthNotified89A != null)
                {
                    txtOSOthNotified89A.TextChanged -= value2;
                }
                this._txtOSOthNotified89A = value;
                txtOSOthNotified89A = this._txtOSOthNotified89A;
                if (txtOSOthNotified89A != null)
                {
                    txtOSOthNotified89A.TextChanged += value2;
                }
            }
        }

        private global::System.Windows.Forms.Label _Label427;

        internal virtual global::System.Windows.Forms.Label Label427
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._Label427;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label427 = value;
            }
        }

        private global::System.Windows.Forms.TextBox _txtOSNotified89A;

        internal virtual global::System.Windows.Forms.TextBox txtOSNotified89A
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._txtOSNotified89A;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(txtFamilyPension_TextChanged);
                global::System.Windows.Forms.TextBox txtOSNotified89A = this._txtOSNotified89A;
                if (txtOSNotified89A != null)
                {
                    txtOSNotified89A.TextChanged -= value2;
                }
                this._txtOSNotified89A = value;
                txtOSNotified89A = this._txtOSNotified89A;
                if (txtOSNotified89A != null)
                {
                    txtOSNotified89A.TextChanged += value2;
                }
            }
        }

        private global::System.Windows.Forms.TextBox _txtIntExp57;

        internal virtual global::System.Windows.Forms.TextBox txtIntExp57
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._txtIntExp57;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtIntExp57 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label428;

        internal virtual global::System.Windows.Forms.Label Label428
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._Label428;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label428 = value;
            }
        }

        private global::System.Windows.Forms.TextBox _txtUsrIntExp57;

        internal virtual global::System.Windows.Forms.TextBox txtUsrIntExp57
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._txtUsrIntExp57;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtUsrIntExp57 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label400;

        internal virtual global::System.Windows.Forms.Label Label400
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return this._Label400;
            }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label400 = value;
            }
        }
    }
}
