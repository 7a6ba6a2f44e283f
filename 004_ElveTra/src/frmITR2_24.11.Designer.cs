using System;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR2_24 : System.Windows.Forms.Form
    {
        internal virtual Label Label149
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label149;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label149 = value;
            }
        }

        internal virtual Label Label175
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label175;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label175 = value;
            }
        }

        internal virtual TextBox txt80TTBAllowable
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txt80TTBAllowable;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txt80CAllowable_TextChanged;
                TextBox textBox = _txt80TTBAllowable;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }
                _txt80TTBAllowable = value;
                textBox = _txt80TTBAllowable;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        internal virtual TextBox txt80TTBAmt
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txt80TTBAmt;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txt80CAmt_TextChanged;
                TextBox textBox = _txt80TTBAmt;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }
                _txt80TTBAmt = value;
                textBox = _txt80TTBAmt;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        internal virtual Label Label235
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label235;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label235 = value;
            }
        }

        internal virtual TextBox txtTotalOthDonat80G
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtTotalOthDonat80G;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalOthDonat80G = value;
            }
        }

        internal virtual TextBox txtTotalCashDonat80G
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtTotalCashDonat80G;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalCashDonat80G = value;
            }
        }

        internal virtual TextBox txtOthDonationD
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtOthDonationD;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtOthDonationA_TextChanged;
                TextBox textBox = _txtOthDonationD;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }
                _txtOthDonationD = value;
                textBox = _txtOthDonationD;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        internal virtual TextBox txtCashDonationd
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtCashDonationd;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtCashDonationA_TextChanged;
                TextBox textBox = _txtCashDonationd;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }
                _txtCashDonationd = value;
                textBox = _txtCashDonationd;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        internal virtual TextBox txtOthDonationC
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtOthDonationC;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtOthDonationA_TextChanged;
                TextBox textBox = _txtOthDonationC;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }
                _txtOthDonationC = value;
                textBox = _txtOthDonationC;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        internal virtual TextBox txtCashDonationC
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtCashDonationC;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtCashDonationA_TextChanged;
                TextBox textBox = _txtCashDonationC;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }
                _txtCashDonationC = value;
                textBox = _txtCashDonationC;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        internal virtual TextBox txtCashDonationB
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtCashDonationB;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtCashDonationA_TextChanged;
                TextBox textBox = _txtCashDonationB;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }
                _txtCashDonationB = value;
                textBox = _txtCashDonationB;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        internal virtual TextBox txtOthDonationB
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtOthDonationB;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtOthDonationA_TextChanged;
                TextBox textBox = _txtOthDonationB;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }
                _txtOthDonationB = value;
                textBox = _txtOthDonationB;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        internal virtual TextBox txtOthDonationA
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtOthDonationA;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtOthDonationA_TextChanged;
                TextBox textBox = _txtOthDonationA;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }
                _txtOthDonationA = value;
                textBox = _txtOthDonationA;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        internal virtual TextBox txtCashDonationA
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtCashDonationA;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtCashDonationA_TextChanged;
                TextBox textBox = _txtCashDonationA;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }
                _txtCashDonationA = value;
                textBox = _txtCashDonationA;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprEIagri
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprEIagri;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = sprEIagri_Enter;
                EventHandler eventHandler1 = sprEIagri_Leave;
                FarPoint.Win.Spread.AdvanceEventHandler eventHandler2 = sprEIagri_Advance;
                MouseEventHandler eventHandler3 = sprEIagri_MouseDown;
                FarPoint.Win.Spread.FpSpread fpSpread = _sprEIagri;
                if (fpSpread != null)
                {
                    fpSpread.Enter -= eventHandler;
                    fpSpread.Leave -= eventHandler1;
                    fpSpread.Advance -= eventHandler2;
                    fpSpread.MouseDown -= eventHandler3;
                }

                _sprEIagri = value;
                fpSpread = _sprEIagri;
                if (fpSpread != null)
                {
                    fpSpread.Enter += eventHandler;
                    fpSpread.Leave += eventHandler1;
                    fpSpread.Advance += eventHandler2;
                    fpSpread.MouseDown += eventHandler3;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprEIagri_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprEIagri_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprEIagri_Sheet1 = value;
            }
        }

        internal virtual Label Label188
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label188;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label188 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprEmtDTAA
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprEmtDTAA;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler eventHandler = sprEmtDTAA_Change;
                FarPoint.Win.Spread.AdvanceEventHandler eventHandler1 = sprEmtDTAA_Advance;
                MouseEventHandler eventHandler2 = sprEmtDTAA_MouseDown;
                FarPoint.Win.Spread.EditorNotifyEventHandler eventHandler3 = sprEmtDTAA_ComboCloseUp;
                FarPoint.Win.Spread.FpSpread fpSpread = _sprEmtDTAA;
                if (fpSpread != null)
                {
                    fpSpread.Change -= eventHandler;
                    fpSpread.Advance -= eventHandler1;
                    fpSpread.MouseDown -= eventHandler2;
                    fpSpread.ComboCloseUp -= eventHandler3;
                }

                _sprEmtDTAA = value;
                fpSpread = _sprEmtDTAA;
                if (fpSpread != null)
                {
                    fpSpread.Change += eventHandler;
                    fpSpread.Advance += eventHandler1;
                    fpSpread.MouseDown += eventHandler2;
                    fpSpread.ComboCloseUp += eventHandler3;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprEmtDTAA_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprEmtDTAA_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprEmtDTAA_Sheet1 = value;
            }
        }

        internal virtual Label Label236
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label236;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label236 = value;
            }
        }

        internal virtual Label Label293
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label293;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label293 = value;
            }
        }

        internal virtual TabPage TabPage20
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _TabPage20;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage20 = value;
            }
        }

        internal virtual Label Label381
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label381;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label381 = value;
            }
        }

        internal virtual Label Label380
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label380;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label380 = value;
            }
        }

        internal virtual Label Label379
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label379;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label379 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprSchAMTC
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprSchAMTC;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler eventHandler = sprSchAMTC_Change;
                FarPoint.Win.Spread.FpSpread fpSpread = _sprSchAMTC;
                if (fpSpread != null)
                {
                    fpSpread.Change -= eventHandler;
                }

                _sprSchAMTC = value;
                fpSpread = _sprSchAMTC;
                if (fpSpread != null)
                {
                    fpSpread.Change += eventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSchAMTC_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprSchAMTC_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSchAMTC_Sheet1 = value;
            }
        }

        internal virtual Label Label294
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label294;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label294 = value;
            }
        }

        internal virtual Label Label295
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label295;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label295 = value;
            }
        }

        internal virtual Label Label384
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label384;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label384 = value;
            }
        }

        internal virtual Label Label383
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label383;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label383 = value;
            }
        }

        internal virtual Label Label382
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label382;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label382 = value;
            }
        }

        internal virtual TextBox txtAMTJC
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtAMTJC;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtAMTJC_TextChanged;
                TextBox textBox = _txtAMTJC;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }
                _txtAMTJC = value;
                textBox = _txtAMTJC;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        internal virtual TextBox txtAMTTotAdj
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtAMTTotAdj;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtAMTTotInc_TextChanged;
                TextBox textBox = _txtAMTTotAdj;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }
                _txtAMTTotAdj = value;
                textBox = _txtAMTTotAdj;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        internal virtual TextBox txtAMTAdj
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtAMTAdj;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtAMTTotInc_TextChanged;
                TextBox textBox = _txtAMTAdj;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }
                _txtAMTAdj = value;
                textBox = _txtAMTAdj;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        internal virtual TextBox txtAMTTotInc
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtAMTTotInc;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtAMTTotInc_TextChanged;
                TextBox textBox = _txtAMTTotInc;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }
                _txtAMTTotInc = value;
                textBox = _txtAMTTotInc;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        internal virtual Label Label385
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label385;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label385 = value;
            }
        }

        internal virtual TextBox txtTI115JC
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtTI115JC;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTI115JC = value;
            }
        }

        internal virtual TextBox txtdeemedTax
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtdeemedTax;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtGrossTaxLiability_TextChanged;
                TextBox textBox = _txtdeemedTax;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }
                _txtdeemedTax = value;
                textBox = _txtdeemedTax;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        internal virtual Label Label386
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label386;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label386 = value;
            }
        }

        internal virtual TextBox txtdeemedEducation
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtdeemedEducation;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtdeemedEducation = value;
            }
        }

        internal virtual Label Label387
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label387;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label387 = value;
            }
        }

        internal virtual TextBox txtDeemedSurcharge
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtDeemedSurcharge;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtDeemedSurcharge_TextChanged;
                TextBox textBox = _txtDeemedSurcharge;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }
                _txtDeemedSurcharge = value;
                textBox = _txtDeemedSurcharge;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        internal virtual Label Label388
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label388;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label388 = value;
            }
        }

        internal virtual Label Label389
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label389;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label389 = value;
            }
        }

        internal virtual Label Label392
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label392;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label392 = value;
            }
        }

        internal virtual TextBox txtTaxPaid115JD
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtTaxPaid115JD;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtGrossTaxPayable_TextChanged;
                TextBox textBox = _txtTaxPaid115JD;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }
                _txtTaxPaid115JD = value;
                textBox = _txtTaxPaid115JD;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        internal virtual Label Label391
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label391;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label391 = value;
            }
        }

        internal virtual TextBox txtGrossTaxPayable
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtGrossTaxPayable;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtGrossTaxPayable_TextChanged;
                TextBox textBox = _txtGrossTaxPayable;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }
                _txtGrossTaxPayable = value;
                textBox = _txtGrossTaxPayable;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        internal virtual Label Label390
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label390;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label390 = value;
            }
        }

        internal virtual TextBox txtTaxPayable115JD
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtTaxPayable115JD;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtTaxPayable115JD_TextChanged;
                TextBox textBox = _txtTaxPayable115JD;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }

                _txtTaxPayable115JD = value;
                textBox = _txtTaxPayable115JD;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }

        internal virtual TextBox txtOSPassInc
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtOSPassInc;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtOSbnksaving_TextChanged;
                TextBox textBox = _txtOSPassInc;
                if (textBox != null)
                {
                    textBox.TextChanged -= eventHandler;
                }
                _txtOSPassInc = value;
                textBox = _txtOSPassInc;
                if (textBox != null)
                {
                    textBox.TextChanged += eventHandler;
                }
            }
        }
    }
}
