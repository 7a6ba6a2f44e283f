using Microsoft.VisualBasic;
using System;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR6U_24 : System.Windows.Forms.Form
    {

        internal virtual TextBox txtLossesOfCrYear
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtLossesOfCrYear;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtLossesOfCrYear = value;
            }
        }

        internal virtual Label Label61
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label61;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label61 = value;
            }
        }

        internal virtual Label Label59
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label59;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label59 = value;
            }
        }

        internal virtual Label Label34
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label34;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label34 = value;
            }
        }

        internal virtual TextBox txtSTGCAppRate
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtSTGCAppRate;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler TextChangedEventHandler = txtSTGCAppRate_TextChanged;
                if (_txtSTGCAppRate is not null)
                {
                    _txtSTGCAppRate.TextChanged -= TextChangedEventHandler;
                }

                _txtSTGCAppRate = value;
                if (_txtSTGCAppRate is not null)
                {
                    _txtSTGCAppRate.TextChanged += TextChangedEventHandler;
                }
            }
        }

        internal virtual Label Label222
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label222;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label222 = value;
            }
        }

        internal virtual Label Label36
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label36;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label36 = value;
            }
        }

        internal virtual Label Label44
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label44;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label44 = value;
            }
        }

        internal virtual Label Label45
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label45;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label45 = value;
            }
        }

        internal virtual Label Label46
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label46;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label46 = value;
            }
        }

        internal virtual Label Label47
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label47;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label47 = value;
            }
        }

        internal virtual Label Label48
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label48;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label48 = value;
            }
        }

        internal virtual Label Label49
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label49;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label49 = value;
            }
        }

        internal virtual TextBox txtAgriIncome
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtAgriIncome;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtAgriIncome = value;
            }
        }

        internal virtual Label Label50
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label50;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label50 = value;
            }
        }

        internal virtual TextBox txtSchSITotalIncome
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtSchSITotalIncome;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler TextChangedEventHandler = txtSchSITotalIncome_TextChanged;
                if (_txtSchSITotalIncome is not null)
                {
                    _txtSchSITotalIncome.TextChanged -= TextChangedEventHandler;
                }

                _txtSchSITotalIncome = value;
                if (_txtSchSITotalIncome is not null)
                {
                    _txtSchSITotalIncome.TextChanged += TextChangedEventHandler;
                }
            }
        }

        internal virtual TextBox txtHPIncome
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtHPIncome;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler TextChangedEventHandler = txtHPIncome_TextChanged;
                if (_txtHPIncome is not null)
                {
                    _txtHPIncome.TextChanged -= TextChangedEventHandler;
                }

                _txtHPIncome = value;
                if (_txtHPIncome is not null)
                {
                    _txtHPIncome.TextChanged += TextChangedEventHandler;
                }
            }
        }

        internal virtual TextBox txtBalanceTotalIncome
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtBalanceTotalIncome;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler TextChangedEventHandler = txtBalanceTotalIncome_TextChanged;
                if (_txtBalanceTotalIncome is not null)
                {
                    _txtBalanceTotalIncome.TextChanged -= TextChangedEventHandler;
                }

                _txtBalanceTotalIncome = value;
                if (_txtBalanceTotalIncome is not null)
                {
                    _txtBalanceTotalIncome.TextChanged += TextChangedEventHandler;
                }
            }
        }

        internal virtual TextBox txtSTCG15Per
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtSTCG15Per;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler TextChangedEventHandler = txtSTGCAppRate_TextChanged;
                if (_txtSTCG15Per is not null)
                {
                    _txtSTCG15Per.TextChanged -= TextChangedEventHandler;
                }

                _txtSTCG15Per = value;
                if (_txtSTCG15Per is not null)
                {
                    _txtSTCG15Per.TextChanged += TextChangedEventHandler;
                }
            }
        }

        internal virtual TextBox txtSTCG30Per
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtSTCG30Per;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler TextChangedEventHandler = txtSTGCAppRate_TextChanged;
                if (_txtSTCG30Per is not null)
                {
                    _txtSTCG30Per.TextChanged -= TextChangedEventHandler;
                }

                _txtSTCG30Per = value;
                if (_txtSTCG30Per is not null)
                {
                    _txtSTCG30Per.TextChanged += TextChangedEventHandler;
                }
            }
        }

        internal virtual TextBox txtSplIncome
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtSplIncome;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSplIncome = value;
            }
        }

        internal virtual TextBox txtTotalSTCG
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtTotalSTCG;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler TextChangedEventHandler = txtTotalSTCG_TextChanged;
                if (_txtTotalSTCG is not null)
                {
                    _txtTotalSTCG.TextChanged -= TextChangedEventHandler;
                }

                _txtTotalSTCG = value;
                if (_txtTotalSTCG is not null)
                {
                    _txtTotalSTCG.TextChanged += TextChangedEventHandler;
                }
            }
        }

        internal virtual TextBox txtGrossTotalIncome
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtGrossTotalIncome;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler TextChangedEventHandler = txtGrossTotalIncome_TextChanged;
                if (_txtGrossTotalIncome is not null)
                {
                    _txtGrossTotalIncome.TextChanged -= TextChangedEventHandler;
                }

                _txtGrossTotalIncome = value;
                if (_txtGrossTotalIncome is not null)
                {
                    _txtGrossTotalIncome.TextChanged += TextChangedEventHandler;
                }
            }
        }

        internal virtual TextBox txtLTCG15Per
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtLTCG15Per;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler TextChangedEventHandler = txtLTCG15Per_TextChanged;
                if (_txtLTCG15Per is not null)
                {
                    _txtLTCG15Per.TextChanged -= TextChangedEventHandler;
                }

                _txtLTCG15Per = value;
                if (_txtLTCG15Per is not null)
                {
                    _txtLTCG15Per.TextChanged += TextChangedEventHandler;
                }
            }
        }

        internal virtual TextBox txtBfLossesSetOff
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtBfLossesSetOff;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler TextChangedEventHandler = txtBfLossesSetOff_TextChanged;
                if (_txtBfLossesSetOff is not null)
                {
                    _txtBfLossesSetOff.TextChanged -= TextChangedEventHandler;
                }

                _txtBfLossesSetOff = value;
                if (_txtBfLossesSetOff is not null)
                {
                    _txtBfLossesSetOff.TextChanged += TextChangedEventHandler;
                }
            }
        }

        internal virtual TextBox txtLTCG20Per
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtLTCG20Per;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler TextChangedEventHandler = txtLTCG15Per_TextChanged;
                if (_txtLTCG20Per is not null)
                {
                    _txtLTCG20Per.TextChanged -= TextChangedEventHandler;
                }

                _txtLTCG20Per = value;
                if (_txtLTCG20Per is not null)
                {
                    _txtLTCG20Per.TextChanged += TextChangedEventHandler;
                }
            }
        }

        internal virtual TextBox txtBalanceAftSetOff
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtBalanceAftSetOff;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler TextChangedEventHandler = txtBalanceAftSetOff_TextChanged;
                if (_txtBalanceAftSetOff is not null)
                {
                    _txtBalanceAftSetOff.TextChanged -= TextChangedEventHandler;
                }

                _txtBalanceAftSetOff = value;
                if (_txtBalanceAftSetOff is not null)
                {
                    _txtBalanceAftSetOff.TextChanged += TextChangedEventHandler;
                }
            }
        }

        internal virtual TextBox txtLTCG
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtLTCG;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler TextChangedEventHandler = txtTotalSTCG_TextChanged;
                if (_txtLTCG is not null)
                {
                    _txtLTCG.TextChanged -= TextChangedEventHandler;
                }

                _txtLTCG = value;
                if (_txtLTCG is not null)
                {
                    _txtLTCG.TextChanged += TextChangedEventHandler;
                }
            }
        }

        internal virtual TextBox txtLossesOfCurrentYear
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtLossesOfCurrentYear;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler TextChangedEventHandler = txtLossesOfCurrentYear_TextChanged;
                if (_txtLossesOfCurrentYear is not null)
                {
                    _txtLossesOfCurrentYear.TextChanged -= TextChangedEventHandler;
                }

                _txtLossesOfCurrentYear = value;
                if (_txtLossesOfCurrentYear is not null)
                {
                    _txtLossesOfCurrentYear.TextChanged += TextChangedEventHandler;
                }
            }
        }

        internal virtual TextBox txtTotalOtherSourceIncome
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtTotalOtherSourceIncome;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler TextChangedEventHandler = txtTotalOtherSourceIncome_TextChanged;
                if (_txtTotalOtherSourceIncome is not null)
                {
                    _txtTotalOtherSourceIncome.TextChanged -= TextChangedEventHandler;
                }

                _txtTotalOtherSourceIncome = value;
                if (_txtTotalOtherSourceIncome is not null)
                {
                    _txtTotalOtherSourceIncome.TextChanged += TextChangedEventHandler;
                }
            }
        }

        internal virtual TextBox txtRaceHorseIncome
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtRaceHorseIncome;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler TextChangedEventHandler = txtRaceHorseIncome_TextChanged;
                if (_txtRaceHorseIncome is not null)
                {
                    _txtRaceHorseIncome.TextChanged -= TextChangedEventHandler;
                }

                _txtRaceHorseIncome = value;
                if (_txtRaceHorseIncome is not null)
                {
                    _txtRaceHorseIncome.TextChanged += TextChangedEventHandler;
                }
            }
        }

        internal virtual TextBox txtCGIncome
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtCGIncome;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler TextChangedEventHandler = txtVDACG_TextChanged;
                if (_txtCGIncome is not null)
                {
                    _txtCGIncome.TextChanged -= TextChangedEventHandler;
                }

                _txtCGIncome = value;
                if (_txtCGIncome is not null)
                {
                    _txtCGIncome.TextChanged += TextChangedEventHandler;
                }
            }
        }

        internal virtual TextBox txtIncSplRate
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtIncSplRate;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler TextChangedEventHandler = txtIncSplRate_TextChanged;
                if (_txtIncSplRate is not null)
                {
                    _txtIncSplRate.TextChanged -= TextChangedEventHandler;
                }

                _txtIncSplRate = value;
                if (_txtIncSplRate is not null)
                {
                    _txtIncSplRate.TextChanged += TextChangedEventHandler;
                }
            }
        }

        internal virtual Label Label37
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label37;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label37 = value;
            }
        }

        internal virtual TextBox txtOtherIncome
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtOtherIncome;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler TextChangedEventHandler = txtOtherIncome_TextChanged;
                if (_txtOtherIncome is not null)
                {
                    _txtOtherIncome.TextChanged -= TextChangedEventHandler;
                }

                _txtOtherIncome = value;
                if (_txtOtherIncome is not null)
                {
                    _txtOtherIncome.TextChanged += TextChangedEventHandler;
                }
            }
        }

        internal virtual Label Label38
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label38;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label38 = value;
            }
        }

        internal virtual Label Label39
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label39;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label39 = value;
            }
        }

        internal virtual Label Label40
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label40;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label40 = value;
            }
        }

        internal virtual Label Label60
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label60;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label60 = value;
            }
        }

        internal virtual Label Label41
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label41;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label41 = value;
            }
        }

        internal virtual Label Label42
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label42;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label42 = value;
            }
        }

        internal virtual Label Label58
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label58;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label58 = value;
            }
        }

        internal virtual Label Label43
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label43;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label43 = value;
            }
        }

        internal virtual Label Label57
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label57;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label57 = value;
            }
        }

        internal virtual Label Label51
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label51;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label51 = value;
            }
        }

        internal virtual Label Label56
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label56;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label56 = value;
            }
        }

        internal virtual Label Label52
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label52;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label52 = value;
            }
        }

        internal virtual Label Label55
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label55;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label55 = value;
            }
        }

        internal virtual Label Label53
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label53;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label53 = value;
            }
        }

        internal virtual Label Label54
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label54;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label54 = value;
            }
        }

        internal virtual TabPage TabPage3
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _TabPage3;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage3 = value;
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
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler TextChangedEventHandler = txtTaxPayable115JD_TextChanged;
                if (_txtTaxPayable115JD is not null)
                {
                    _txtTaxPayable115JD.TextChanged -= TextChangedEventHandler;
                }

                _txtTaxPayable115JD = value;
                if (_txtTaxPayable115JD is not null)
                {
                    _txtTaxPayable115JD.TextChanged += TextChangedEventHandler;
                }
            }
        }

        internal virtual Label Label80
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label80;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label80 = value;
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
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler TextChangedEventHandler = txtTaxPaid115JD_TextChanged;
                if (_txtTaxPaid115JD is not null)
                {
                    _txtTaxPaid115JD.TextChanged -= TextChangedEventHandler;
                }

                _txtTaxPaid115JD = value;
                if (_txtTaxPaid115JD is not null)
                {
                    _txtTaxPaid115JD.TextChanged += TextChangedEventHandler;
                }
            }
        }

        internal virtual Label Label81
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label81;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label81 = value;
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
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler TextChangedEventHandler = txtGrossTaxPayable_TextChanged;
                if (_txtGrossTaxPayable is not null)
                {
                    _txtGrossTaxPayable.TextChanged -= TextChangedEventHandler;
                }

                _txtGrossTaxPayable = value;
                if (_txtGrossTaxPayable is not null)
                {
                    _txtGrossTaxPayable.TextChanged += TextChangedEventHandler;
                }
            }
        }

        internal virtual Label Label82
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label82;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label82 = value;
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
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler TextChangedEventHandler = txtdeemedTax_TextChanged;
                if (_txtdeemedTax is not null)
                {
                    _txtdeemedTax.TextChanged -= TextChangedEventHandler;
                }

                _txtdeemedTax = value;
                if (_txtdeemedTax is not null)
                {
                    _txtdeemedTax.TextChanged += TextChangedEventHandler;
                }
            }
        }
    }
}
