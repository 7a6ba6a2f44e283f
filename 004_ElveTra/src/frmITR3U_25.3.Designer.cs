using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;

namespace ElveTra
{
    public partial class frmITR3U_25 : System.Windows.Forms.Form
    {
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label163")]
        private global::System.Windows.Forms.Label _Label163;

        [System.Runtime.CompilerServices.AccessedThroughProperty("TabPage6")]
        private global::System.Windows.Forms.TabPage _TabPage6;

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtTotalCGSTCG")]
        private global::System.Windows.Forms.TextBox _txtTotalCGSTCG;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label127")]
        private global::System.Windows.Forms.Label _Label127;

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprSTCG")]
        private global::FarPoint.Win.Spread.FpSpread _sprSTCG;

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprSTCG_Sheet1")]
        private global::FarPoint.Win.Spread.SheetView _sprSTCG_Sheet1;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label66")]
        private global::System.Windows.Forms.Label _Label66;

        [System.Runtime.CompilerServices.AccessedThroughProperty("TabPage15")]
        private global::System.Windows.Forms.TabPage _TabPage15;

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtTotalLTCG")]
        private global::System.Windows.Forms.TextBox _txtTotalLTCG;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label126")]
        private global::System.Windows.Forms.Label _Label126;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label77")]
        private global::System.Windows.Forms.Label _Label77;

        [System.Runtime.CompilerServices.AccessedThroughProperty("TabPage16")]
        private global::System.Windows.Forms.TabPage _TabPage16;

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprSetOffCY")]
        private global::FarPoint.Win.Spread.FpSpread _sprSetOffCY;

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprSetOffCY_Sheet1")]
        private global::FarPoint.Win.Spread.SheetView _sprSetOffCY_Sheet1;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label108")]
        private global::System.Windows.Forms.Label _Label108;

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtTotalCG")]
        private global::System.Windows.Forms.TextBox _txtTotalCG;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label96")]
        private global::System.Windows.Forms.Label _Label96;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label79")]
        private global::System.Windows.Forms.Label _Label79;

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtDeductPAN")]
        private global::System.Windows.Forms.TextBox _txtDeductPAN;

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtTotalDeductClaim")]
        private global::System.Windows.Forms.TextBox _txtTotalDeductClaim;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label78")]
        private global::System.Windows.Forms.Label _Label78;

        [System.Runtime.CompilerServices.AccessedThroughProperty("TabPage7")]
        private global::System.Windows.Forms.TabPage _TabPage7;

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtOtherSourceIncome")]
        private global::System.Windows.Forms.TextBox _txtOtherSourceIncome;

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtBalanceRaceHorseIncome")]
        private global::System.Windows.Forms.TextBox _txtBalanceRaceHorseIncome;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label67")]
        private global::System.Windows.Forms.Label _Label67;

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtDeductionSec57RaceHorse")]
        private global::System.Windows.Forms.TextBox _txtDeductionSec57RaceHorse;

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtReceiptRaceHorse")]
        private global::System.Windows.Forms.TextBox _txtReceiptRaceHorse;

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtOtherIncomeOthSource")]
        private global::System.Windows.Forms.TextBox _txtOtherIncomeOthSource;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label161")]
        private global::System.Windows.Forms.Label _Label161;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label160")]
        private global::System.Windows.Forms.Label _Label160;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label144")]
        private global::System.Windows.Forms.Label _Label144;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label159")]
        private global::System.Windows.Forms.Label _Label159;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label158")]
        private global::System.Windows.Forms.Label _Label158;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label157")]
        private global::System.Windows.Forms.Label _Label157;

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtDividendOthThan22e")]
        private global::System.Windows.Forms.TextBox _txtDividendOthThan22e;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label156")]
        private global::System.Windows.Forms.Label _Label156;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label145")]
        private global::System.Windows.Forms.Label _Label145;

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtInterestIncome")]
        private global::System.Windows.Forms.TextBox _txtInterestIncome;

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtRentalIncome")]
        private global::System.Windows.Forms.TextBox _txtRentalIncome;

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtIncomeFrmOthSrc")]
        private global::System.Windows.Forms.TextBox _txtIncomeFrmOthSrc;

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtTotalSec57")]
        private global::System.Windows.Forms.TextBox _txtTotalSec57;

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtDepreciationSec57")]
        private global::System.Windows.Forms.TextBox _txtDepreciationSec57;

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtExpensesSec57")]
        private global::System.Windows.Forms.TextBox _txtExpensesSec57;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label148")]
        private global::System.Windows.Forms.Label _Label148;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label153")]
        private global::System.Windows.Forms.Label _Label153;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label152")]
        private global::System.Windows.Forms.Label _Label152;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label151")]
        private global::System.Windows.Forms.Label _Label151;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label147")]
        private global::System.Windows.Forms.Label _Label147;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label146")]
        private global::System.Windows.Forms.Label _Label146;

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprCurrYearSetoff")]
        private global::FarPoint.Win.Spread.FpSpread _sprCurrYearSetoff;

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprCurrYearSetoff_Sheet1")]
        private global::FarPoint.Win.Spread.SheetView _sprCurrYearSetoff_Sheet1;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label68")]
        private global::System.Windows.Forms.Label _Label68;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label69")]
        private global::System.Windows.Forms.Label _Label69;

        [System.Runtime.CompilerServices.AccessedThroughProperty("TabPage9")]
        private global::System.Windows.Forms.TabPage _TabPage9;

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtTotalDeduction")]
        private global::System.Windows.Forms.TextBox _txtTotalDeduction;

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label176")]
        private global::System.Windows.Forms.Label _Label176;

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprBfCfLosses")]
        private global::FarPoint.Win.Spread.FpSpread _sprBfCfLosses;

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprBfCfLosses_Sheet1")]
        private global::FarPoint.Win.Spread.SheetView _sprBfCfLosses_Sheet1;

        internal virtual global::System.Windows.Forms.Label Label163
        {
            get
            {
                return this._Label163;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label163 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TabPage TabPage6
        {
            get
            {
                return this._TabPage6;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._TabPage6 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtTotalCGSTCG
        {
            get
            {
                return this._txtTotalCGSTCG;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtTotalLTCG_TextChanged);
                TextBox txtTotalCGSTCG = this._txtTotalCGSTCG;
                if (txtTotalCGSTCG != null)
                {
                    txtTotalCGSTCG.TextChanged -= value2;
                }

                this._txtTotalCGSTCG = value;
                txtTotalCGSTCG = this._txtTotalCGSTCG;
                if (txtTotalCGSTCG != null)
                {
                    txtTotalCGSTCG.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label127
        {
            get
            {
                return this._Label127;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label127 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprSTCG
        {
            get
            {
                return this._sprSTCG;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ChangeEventHandler value2 = new ChangeEventHandler(this.sprSTCG_Change);
                CellClickEventHandler value3 = new CellClickEventHandler(this.sprSTCG_CellClick);
                EditorNotifyEventHandler value4 = new EditorNotifyEventHandler(this.sprSTCG_ButtonClicked);
                EventHandler value5 = new EventHandler(this.sprSTCG_MouseEnter);
                FpSpread sprSTCG = this._sprSTCG;
                if (sprSTCG != null)
                {
                    sprSTCG.Change -= value2;
                    sprSTCG.CellClick -= value3;
                    sprSTCG.ButtonClicked -= value4;
                    ((Control)sprSTCG).MouseEnter -= value5;
                }

                this._sprSTCG = value;
                sprSTCG = this._sprSTCG;
                if (sprSTCG != null)
                {
                    sprSTCG.Change += value2;
                    sprSTCG.CellClick += value3;
                    sprSTCG.ButtonClicked += value4;
                    ((Control)sprSTCG).MouseEnter += value5;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprSTCG_Sheet1
        {
            get
            {
                return this._sprSTCG_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprSTCG_Sheet1 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label66
        {
            get
            {
                return this._Label66;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label66 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TabPage TabPage15
        {
            get
            {
                return this._TabPage15;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._TabPage15 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtTotalLTCG
        {
            get
            {
                return this._txtTotalLTCG;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtTotalLTCG_TextChanged);
                TextBox txtTotalLTCG = this._txtTotalLTCG;
                if (txtTotalLTCG != null)
                {
                    txtTotalLTCG.TextChanged -= value2;
                }

                this._txtTotalLTCG = value;
                txtTotalLTCG = this._txtTotalLTCG;
                if (txtTotalLTCG != null)
                {
                    txtTotalLTCG.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label126
        {
            get
            {
                return this._Label126;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label126 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label77
        {
            get
            {
                return this._Label77;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label77 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TabPage TabPage16
        {
            get
            {
                return this._TabPage16;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._TabPage16 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprSetOffCY
        {
            get
            {
                return this._sprSetOffCY;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprSetOffCY = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprSetOffCY_Sheet1
        {
            get
            {
                return this._sprSetOffCY_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprSetOffCY_Sheet1 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label108
        {
            get
            {
                return this._Label108;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label108 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtTotalCG
        {
            get
            {
                return this._txtTotalCG;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtTotalCG_TextChanged);
                TextBox txtTotalCG = this._txtTotalCG;
                if (txtTotalCG != null)
                {
                    txtTotalCG.TextChanged -= value2;
                }

                this._txtTotalCG = value;
                txtTotalCG = this._txtTotalCG;
                if (txtTotalCG != null)
                {
                    txtTotalCG.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label96
        {
            get
            {
                return this._Label96;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label96 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label79
        {
            get
            {
                return this._Label79;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label79 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtDeductPAN
        {
            get
            {
                return this._txtDeductPAN;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtDeductPAN = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtTotalDeductClaim
        {
            get
            {
                return this._txtTotalDeductClaim;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtTotalDeductClaim = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label78
        {
            get
            {
                return this._Label78;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label78 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TabPage TabPage7
        {
            get
            {
                return this._TabPage7;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._TabPage7 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtOtherSourceIncome
        {
            get
            {
                return this._txtOtherSourceIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtOtherSourceIncome = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtBalanceRaceHorseIncome
        {
            get
            {
                return this._txtBalanceRaceHorseIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtOtherIncomeOthSource_TextChansged);

                EventHandler value3 = new EventHandler(this.txtOtherIncomeOthSource_TextChanged);
                TextBox txtBalanceRaceHorseIncome = this._txtBalanceRaceHorseIncome;
                if (txtBalanceRaceHorseIncome != null)
                {
                    txtBalanceRaceHorseIncome.TextChanged -= value2;
                    txtBalanceRaceHorseIncome.TextChanged -= value3;
                }

                this._txtBalanceRaceHorseIncome = value;
                txtBalanceRaceHorseIncome = this._txtBalanceRaceHorseIncome;
                if (txtBalanceRaceHorseIncome != null)
                {
                    txtBalanceRaceHorseIncome.TextChanged += value2;
                    txtBalanceRaceHorseIncome.TextChanged += value3;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label67
        {
            get
            {
                return this._Label67;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label67 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtDeductionSec57RaceHorse
        {
            get
            {
                return this._txtDeductionSec57RaceHorse;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtReceiptRaceHorse_TextChanged);
                TextBox txtDeductionSec57RaceHorse = this._txtDeductionSec57RaceHorse;
                if (txtDeductionSec57RaceHorse != null)
                {
                    txtDeductionSec57RaceHorse.TextChanged -= value2;
                }

                this._txtDeductionSec57RaceHorse = value;
                txtDeductionSec57RaceHorse = this._txtDeductionSec57RaceHorse;
                if (txtDeductionSec57RaceHorse != null)
                {
                    txtDeductionSec57RaceHorse.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtReceiptRaceHorse
        {
            get
            {
                return this._txtReceiptRaceHorse;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtReceiptRaceHorse_TextChanged);
                TextBox txtReceiptRaceHorse = this._txtReceiptRaceHorse;
                if (txtReceiptRaceHorse != null)
                {
                    txtReceiptRaceHorse.TextChanged -= value2;
                }

                this._txtReceiptRaceHorse = value;
                txtReceiptRaceHorse = this._txtReceiptRaceHorse;
                if (txtReceiptRaceHorse != null)
                {
                    txtReceiptRaceHorse.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtOtherIncomeOthSource
        {
            get
            {
                return this._txtOtherIncomeOthSource;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtOtherIncomeOthSource_TextChansged);

                EventHandler value3 = new EventHandler(this.txtOtherIncomeOthSource_TextChanged);
                TextBox txtOtherIncomeOthSource = this._txtOtherIncomeOthSource;
                if (txtOtherIncomeOthSource != null)
                {
                    txtOtherIncomeOthSource.TextChanged -= value2;
                    txtOtherIncomeOthSource.TextChanged -= value3;
                }

                this._txtOtherIncomeOthSource = value;
                txtOtherIncomeOthSource = this._txtOtherIncomeOthSource;
                if (txtOtherIncomeOthSource != null)
                {
                    txtOtherIncomeOthSource.TextChanged += value2;
                    txtOtherIncomeOthSource.TextChanged += value3;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label161
        {
            get
            {
                return this._Label161;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label161 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label160
        {
            get
            {
                return this._Label160;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label160 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label144
        {
            get
            {
                return this._Label144;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label144 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label159
        {
            get
            {
                return this._Label159;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label159 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label158
        {
            get
            {
                return this._Label158;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label158 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label157
        {
            get
            {
                return this._Label157;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label157 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtDividendOthThan22e
        {
            get
            {
                return this._txtDividendOthThan22e;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtDividendOthThan22e_TextChanged);
                TextBox txtDividendOthThan22e = this._txtDividendOthThan22e;
                if (txtDividendOthThan22e != null)
                {
                    txtDividendOthThan22e.TextChanged -= value2;
                }

                this._txtDividendOthThan22e = value;
                txtDividendOthThan22e = this._txtDividendOthThan22e;
                if (txtDividendOthThan22e != null)
                {
                    txtDividendOthThan22e.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label156
        {
            get
            {
                return this._Label156;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label156 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label145
        {
            get
            {
                return this._Label145;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label145 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtInterestIncome
        {
            get
            {
                return this._txtInterestIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtDividendsIncome_TextChanged);
                TextBox txtInterestIncome = this._txtInterestIncome;
                if (txtInterestIncome != null)
                {
                    txtInterestIncome.TextChanged -= value2;
                }

                this._txtInterestIncome = value;
                txtInterestIncome = this._txtInterestIncome;
                if (txtInterestIncome != null)
                {
                    txtInterestIncome.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtRentalIncome
        {
            get
            {
                return this._txtRentalIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtDividendsIncome_TextChanged);
                TextBox txtRentalIncome = this._txtRentalIncome;
                if (txtRentalIncome != null)
                {
                    txtRentalIncome.TextChanged -= value2;
                }

                this._txtRentalIncome = value;
                txtRentalIncome = this._txtRentalIncome;
                if (txtRentalIncome != null)
                {
                    txtRentalIncome.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtIncomeFrmOthSrc
        {
            get
            {
                return this._txtIncomeFrmOthSrc;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtIncomeFrmOthSrc_TextChanged);
                TextBox txtIncomeFrmOthSrc = this._txtIncomeFrmOthSrc;
                if (txtIncomeFrmOthSrc != null)
                {
                    txtIncomeFrmOthSrc.TextChanged -= value2;
                }

                this._txtIncomeFrmOthSrc = value;
                txtIncomeFrmOthSrc = this._txtIncomeFrmOthSrc;
                if (txtIncomeFrmOthSrc != null)
                {
                    txtIncomeFrmOthSrc.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtTotalSec57
        {
            get
            {
                return this._txtTotalSec57;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtOtherGrossIncome_TextChanged);
                TextBox txtTotalSec = this._txtTotalSec57;
                if (txtTotalSec != null)
                {
                    txtTotalSec.TextChanged -= value2;
                }

                this._txtTotalSec57 = value;
                txtTotalSec = this._txtTotalSec57;
                if (txtTotalSec != null)
                {
                    txtTotalSec.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtDepreciationSec57
        {
            get
            {
                return this._txtDepreciationSec57;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtExpensesSec57_TextChanged);
                TextBox txtDepreciationSec = this._txtDepreciationSec57;
                if (txtDepreciationSec != null)
                {
                    txtDepreciationSec.TextChanged -= value2;
                }

                this._txtDepreciationSec57 = value;
                txtDepreciationSec = this._txtDepreciationSec57;
                if (txtDepreciationSec != null)
                {
                    txtDepreciationSec.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtExpensesSec57
        {
            get
            {
                return this._txtExpensesSec57;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtExpensesSec57_TextChanged);
                TextBox txtExpensesSec = this._txtExpensesSec57;
                if (txtExpensesSec != null)
                {
                    txtExpensesSec.TextChanged -= value2;
                }

                this._txtExpensesSec57 = value;
                txtExpensesSec = this._txtExpensesSec57;
                if (txtExpensesSec != null)
                {
                    txtExpensesSec.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label148
        {
            get
            {
                return this._Label148;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label148 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label153
        {
            get
            {
                return this._Label153;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label153 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label152
        {
            get
            {
                return this._Label152;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label152 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label151
        {
            get
            {
                return this._Label151;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label151 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label147
        {
            get
            {
                return this._Label147;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label147 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label146
        {
            get
            {
                return this._Label146;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label146 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprCurrYearSetoff
        {
            get
            {
                return this._sprCurrYearSetoff;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ChangeEventHandler value2 = new ChangeEventHandler(this.sprCurrYearSetoff_Change);
                FpSpread sprCurrYearSetoff = this._sprCurrYearSetoff;
                if (sprCurrYearSetoff != null)
                {
                    sprCurrYearSetoff.Change -= value2;
                }

                this._sprCurrYearSetoff = value;
                sprCurrYearSetoff = this._sprCurrYearSetoff;
                if (sprCurrYearSetoff != null)
                {
                    sprCurrYearSetoff.Change += value2;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprCurrYearSetoff_Sheet1
        {
            get
            {
                return this._sprCurrYearSetoff_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprCurrYearSetoff_Sheet1 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label68
        {
            get
            {
                return this._Label68;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label68 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label69
        {
            get
            {
                return this._Label69;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label69 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TabPage TabPage9
        {
            get
            {
                return this._TabPage9;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._TabPage9 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtTotalDeduction
        {
            get
            {
                return this._txtTotalDeduction;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtTotalDeduction = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label176
        {
            get
            {
                return this._Label176;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label176 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprBfCfLosses
        {
            get
            {
                return this._sprBfCfLosses;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ChangeEventHandler value2 = new ChangeEventHandler(this.sprBfCfLosses_Change);
                CellClickEventHandler value3 = new CellClickEventHandler(this.sprBfCfLosses_CellClick);
                FpSpread sprBfCfLosses = this._sprBfCfLosses;
                if (sprBfCfLosses != null)
                {
                    sprBfCfLosses.Change -= value2;
                    sprBfCfLosses.CellClick -= value3;
                }

                this._sprBfCfLosses = value;
                sprBfCfLosses = this._sprBfCfLosses;
                if (sprBfCfLosses != null)
                {
                    sprBfCfLosses.Change += value2;
                    sprBfCfLosses.CellClick += value3;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprBfCfLosses_Sheet1
        {
            get
            {
                return this._sprBfCfLosses_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprBfCfLosses_Sheet1 = value;
            }
        }
    }
}
