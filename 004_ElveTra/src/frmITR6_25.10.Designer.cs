using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR6_25 : Form
    {
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprOtherExemptDetails_Sheet1")]
        private global::FarPoint.Win.Spread.SheetView _sprOtherExemptDetails_Sheet1;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtNetAgriIncome")]
        private global::System.Windows.Forms.TextBox _txtNetAgriIncome;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label194")]
        private global::System.Windows.Forms.Label _Label194;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtUnabsorbedAgriIncome")]
        private global::System.Windows.Forms.TextBox _txtUnabsorbedAgriIncome;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label359")]
        private global::System.Windows.Forms.Label _Label359;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtExpenditureIncome")]
        private global::System.Windows.Forms.TextBox _txtExpenditureIncome;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label360")]
        private global::System.Windows.Forms.Label _Label360;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label361")]
        private global::System.Windows.Forms.Label _Label361;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label438")]
        private global::System.Windows.Forms.Label _Label438;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtISchEITotal")]
        private global::System.Windows.Forms.TextBox _txtISchEITotal;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtOtherExemptIncome")]
        private global::System.Windows.Forms.TextBox _txtOtherExemptIncome;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtGrossAgri")]
        private global::System.Windows.Forms.TextBox _txtGrossAgri;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtInterestExmptIncome")]
        private global::System.Windows.Forms.TextBox _txtInterestExmptIncome;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label439")]
        private global::System.Windows.Forms.Label _Label439;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("grbITRDetails")]
        private global::System.Windows.Forms.GroupBox _grbITRDetails;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtSalRemrtnToPartnerFirm")]
        private global::System.Windows.Forms.TextBox _txtSalRemrtnToPartnerFirm;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("lbl44AESal")]
        private global::System.Windows.Forms.Label _lbl44AESal;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("btnITRDetails")]
        private global::System.Windows.Forms.Button _btnITRDetails;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtITRDetails")]
        private global::System.Windows.Forms.TextBox _txtITRDetails;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprITRDetails")]
        private global::FarPoint.Win.Spread.FpSpread _sprITRDetails;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprITRDetails_Sheet1")]
        private global::FarPoint.Win.Spread.SheetView _sprITRDetails_Sheet1;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprSchITR2FA4")]
        private global::FarPoint.Win.Spread.FpSpread _sprSchITR2FA4;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprSchITR2FA4_Sheet1")]
        private global::FarPoint.Win.Spread.SheetView _sprSchITR2FA4_Sheet1;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprSchITR2FA3")]
        private global::FarPoint.Win.Spread.FpSpread _sprSchITR2FA3;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprSchITR2FA3_Sheet1")]
        private global::FarPoint.Win.Spread.SheetView _sprSchITR2FA3_Sheet1;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprSchITR2FA2")]
        private global::FarPoint.Win.Spread.FpSpread _sprSchITR2FA2;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprSchITR2FA2_Sheet1")]
        private global::FarPoint.Win.Spread.SheetView _sprSchITR2FA2_Sheet1;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label440")]
        private global::System.Windows.Forms.Label _Label440;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label441")]
        private global::System.Windows.Forms.Label _Label441;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label442")]
        private global::System.Windows.Forms.Label _Label442;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("TabPage32")]
        private global::System.Windows.Forms.TabPage _TabPage32;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprIndPL")]
        private global::FarPoint.Win.Spread.FpSpread _sprIndPL;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprIndPL_Sheet1")]
        private global::FarPoint.Win.Spread.SheetView _sprIndPL_Sheet1;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprManu_Ac_Ind")]
        private global::FarPoint.Win.Spread.FpSpread _sprManu_Ac_Ind;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprManu_Ac_Ind_Sheet1")]
        private global::FarPoint.Win.Spread.SheetView _sprManu_Ac_Ind_Sheet1;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("spr_Trading_Ind")]
        private global::FarPoint.Win.Spread.FpSpread _spr_Trading_Ind;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("spr_Trading_Ind_Sheet1")]
        private global::FarPoint.Win.Spread.SheetView _spr_Trading_Ind_Sheet1;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label443")]
        private global::System.Windows.Forms.Label _Label443;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprFrnCompImmediatePrntCompDtls")]
        private global::FarPoint.Win.Spread.FpSpread _sprFrnCompImmediatePrntCompDtls;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprFrnCompImmediatePrntCompDtls_Sheet1")]
        private global::FarPoint.Win.Spread.SheetView _sprFrnCompImmediatePrntCompDtls_Sheet1;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprFrnCompUltimatePrntCompDtls")]
        private global::FarPoint.Win.Spread.FpSpread _sprFrnCompUltimatePrntCompDtls;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprFrnCompUltimatePrntCompDtls_Sheet1")]
        private global::FarPoint.Win.Spread.SheetView _sprFrnCompUltimatePrntCompDtls_Sheet1;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label444")]
        private global::System.Windows.Forms.Label _Label444;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("grbBSDetail")]
        private global::System.Windows.Forms.GroupBox _grbBSDetail;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("btnSave")]
        private global::System.Windows.Forms.Button _btnSave;
        internal virtual FarPoint.Win.Spread.SheetView sprOtherExemptDetails_Sheet1
        {
            get
            {
                return this._sprOtherExemptDetails_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._sprOtherExemptDetails_Sheet1 = value;
            }
        }

        internal virtual TextBox txtNetAgriIncome
        {
            get
            {
                return this._txtNetAgriIncome;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var EventHandler = new global::System.EventHandler(this.txtInterestExmptIncome_TextChanged);
                var textBox1 = this._txtNetAgriIncome;
                if (textBox1 != null)
                {
                    textBox1.TextChanged -= EventHandler;
                }

                this._txtNetAgriIncome = value;
                textBox1 = this._txtNetAgriIncome;
                if (textBox1 != null)
                {
                    textBox1.TextChanged += EventHandler;
                }
            }
        }

        internal virtual Label Label194
        {
            get
            {
                return this._Label194;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label194 = value;
            }
        }

        internal virtual TextBox txtUnabsorbedAgriIncome
        {
            get
            {
                return this._txtUnabsorbedAgriIncome;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var EventHandler = new global::System.EventHandler(this.txtGrossAgri_TextChanged);
                var textBox1 = this._txtUnabsorbedAgriIncome;
                if (textBox1 != null)
                {
                    textBox1.TextChanged -= EventHandler;
                }

                this._txtUnabsorbedAgriIncome = value;
                textBox1 = this._txtUnabsorbedAgriIncome;
                if (textBox1 != null)
                {
                    textBox1.TextChanged += EventHandler;
                }
            }
        }

        internal virtual Label Label359
        {
            get
            {
                return this._Label359;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label359 = value;
            }
        }

        internal virtual TextBox txtExpenditureIncome
        {
            get
            {
                return this._txtExpenditureIncome;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var EventHandler = new global::System.EventHandler(this.txtGrossAgri_TextChanged);
                TextBox textBox6 = this._txtExpenditureIncome;
                if (textBox6 != null)
                {
                    textBox6.TextChanged -= EventHandler;
                }

                this._txtExpenditureIncome = value;
                textBox6 = this._txtExpenditureIncome;
                if (textBox6 != null)
                {
                    textBox6.TextChanged += EventHandler;
                }
            }
        }

        internal virtual Label Label360
        {
            get
            {
                return this._Label360;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label360 = value;
            }
        }

        internal virtual Label Label361
        {
            get
            {
                return this._Label361;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label361 = value;
            }
        }

        internal virtual Label Label438
        {
            get
            {
                return this._Label438;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label438 = value;
            }
        }

        internal virtual TextBox txtISchEITotal
        {
            get
            {
                return this._txtISchEITotal;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._txtISchEITotal = value;
            }
        }

        internal virtual TextBox txtOtherExemptIncome
        {
            get
            {
                return this._txtOtherExemptIncome;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var EventHandler = new global::System.EventHandler(this.txtInterestExmptIncome_TextChanged);
                var EventHandler2 = new global::System.EventHandler(this.txtInterestExmptIncome_TextChanged);
                var textBox = this._txtOtherExemptIncome;
                if (textBox != null)
                {
                    textBox.TextChanged -= EventHandler;
                    textBox.TextChanged -= EventHandler2;
                }

                this._txtOtherExemptIncome = value;
                textBox = this._txtOtherExemptIncome;
                if (textBox != null)
                {
                    textBox.TextChanged += EventHandler;
                    textBox.TextChanged += EventHandler2;
                }
            }
        }

        internal virtual TextBox txtGrossAgri
        {
            get
            {
                return this._txtGrossAgri;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var EventHandler = new global::System.EventHandler(this.txtGrossAgri_TextChanged);
                var textBox1 = this._txtGrossAgri;
                if (textBox1 != null)
                {
                    textBox1.TextChanged -= EventHandler;
                }

                this._txtGrossAgri = value;
                textBox1 = this._txtGrossAgri;
                if (textBox1 != null)
                {
                    textBox1.TextChanged += EventHandler;
                }
            }
        }

        internal virtual TextBox txtInterestExmptIncome
        {
            get
            {
                return this._txtInterestExmptIncome;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var EventHandler = new global::System.EventHandler(this.txtInterestExmptIncome_TextChanged);
                var textBox1 = this._txtInterestExmptIncome;
                if (textBox1 != null)
                {
                    textBox1.TextChanged -= EventHandler;
                }

                this._txtInterestExmptIncome = value;
                textBox1 = this._txtInterestExmptIncome;
                if (textBox1 != null)
                {
                    textBox1.TextChanged += EventHandler;
                }
            }
        }

        internal virtual Label Label439
        {
            get
            {
                return this._Label439;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label439 = value;
            }
        }

        internal virtual GroupBox grbITRDetails
        {
            get
            {
                return this._grbITRDetails;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._grbITRDetails = value;
            }
        }

        internal virtual TextBox txtSalRemrtnToPartnerFirm
        {
            get
            {
                return this._txtSalRemrtnToPartnerFirm;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._txtSalRemrtnToPartnerFirm = value;
            }
        }

        internal virtual Label lbl44AESal
        {
            get
            {
                return this._lbl44AESal;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._lbl44AESal = value;
            }
        }

        internal virtual Button btnITRDetails
        {
            get
            {
                return this._btnITRDetails;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var EventHandler = new global::System.EventHandler(this.btnITRDetails_Click);
                var button1 = this._btnITRDetails;
                if (button1 != null)
                {
                    button1.Click -= EventHandler;
                }

                this._btnITRDetails = value;
                button1 = this._btnITRDetails;
                if (button1 != null)
                {
                    button1.Click += EventHandler;
                }
            }
        }

        internal virtual TextBox txtITRDetails
        {
            get
            {
                return this._txtITRDetails;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._txtITRDetails = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprITRDetails
        {
            get
            {
                return this._sprITRDetails;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var ChangeEventHandler = new global::FarPoint.Win.Spread.ChangeEventHandler(this.sprITRDetails_Change);
                var MouseEventHandler = new global::System.Windows.Forms.MouseEventHandler(this.sprITRDetails_MouseDown);
                var AdvanceEventHandler = new global::FarPoint.Win.Spread.AdvanceEventHandler(this.sprITRDetails_Advance);
                global::FarPoint.Win.Spread.FpSpread fpSpread = this._sprITRDetails;
                if (fpSpread != null)
                {
                    fpSpread.Change -= ChangeEventHandler;
                    ((Control)fpSpread).MouseDown -= MouseEventHandler;
                    fpSpread.Advance -= AdvanceEventHandler;
                }

                this._sprITRDetails = value;
                fpSpread = this._sprITRDetails;
                if (fpSpread != null)
                {
                    fpSpread.Change += ChangeEventHandler;
                    ((Control)fpSpread).MouseDown += MouseEventHandler;
                    fpSpread.Advance += AdvanceEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprITRDetails_Sheet1
        {
            get
            {
                return this._sprITRDetails_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._sprITRDetails_Sheet1 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprSchITR2FA4
        {
            get
            {
                return this._sprSchITR2FA4;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var EditorNotifyEventHandler = new global::FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprSchITR2FA4_ComboCloseUp1);
                var MouseEventHandler = new global::System.Windows.Forms.MouseEventHandler(this.sprSchITR2FA4_MouseDown);
                var EventHandler = new global::System.EventHandler(this.sprSchITR2FA4_Enter);
                var EventHandler2 = new global::System.EventHandler(this.sprSchITR2FA4_Leave);
                global::FarPoint.Win.Spread.FpSpread fpSpread = this._sprSchITR2FA4;
                if (fpSpread != null)
                {
                    fpSpread.ComboCloseUp -= EditorNotifyEventHandler;
                    ((Control)fpSpread).MouseDown -= MouseEventHandler;
                    ((Control)fpSpread).Enter -= EventHandler;
                    ((Control)fpSpread).Leave -= EventHandler2;
                }

                this._sprSchITR2FA4 = value;
                fpSpread = this._sprSchITR2FA4;
                if (fpSpread != null)
                {
                    fpSpread.ComboCloseUp += EditorNotifyEventHandler;
                    ((Control)fpSpread).MouseDown += MouseEventHandler;
                    ((Control)fpSpread).Enter += EventHandler;
                    ((Control)fpSpread).Leave += EventHandler2;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FA4_Sheet1
        {
            get
            {
                return this._sprSchITR2FA4_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._sprSchITR2FA4_Sheet1 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprSchITR2FA3
        {
            get
            {
                return this._sprSchITR2FA3;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var EditorNotifyEventHandler = new global::FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprSchITR2FA3_ComboCloseUp1);
                var MouseEventHandler = new global::System.Windows.Forms.MouseEventHandler(this.sprSchITR2FA3_MouseDown);
                var EventHandler = new global::System.EventHandler(this.sprSchITR2FA3_Leave);
                var EventHandler2 = new global::System.EventHandler(this.sprSchITR2FA3_Enter);
                global::FarPoint.Win.Spread.FpSpread fpSpread = this._sprSchITR2FA3;
                if (fpSpread != null)
                {
                    fpSpread.ComboCloseUp -= EditorNotifyEventHandler;
                    ((Control)fpSpread).MouseDown -= MouseEventHandler;
                    ((Control)fpSpread).Leave -= EventHandler;
                    ((Control)fpSpread).Enter -= EventHandler2;
                }

                this._sprSchITR2FA3 = value;
                fpSpread = this._sprSchITR2FA3;
                if (fpSpread != null)
                {
                    fpSpread.ComboCloseUp += EditorNotifyEventHandler;
                    ((Control)fpSpread).MouseDown += MouseEventHandler;
                    ((Control)fpSpread).Leave += EventHandler;
                    ((Control)fpSpread).Enter += EventHandler2;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FA3_Sheet1
        {
            get
            {
                return this._sprSchITR2FA3_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._sprSchITR2FA3_Sheet1 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprSchITR2FA2
        {
            get
            {
                return this._sprSchITR2FA2;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var EditorNotifyEventHandler = new global::FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprSchITR2FA2_ComboCloseUp1);
                var MouseEventHandler = new global::System.Windows.Forms.MouseEventHandler(this.sprSchITR2FA2_MouseDown);
                var EventHandler = new global::System.EventHandler(this.sprSchITR2FA2_Leave);
                var EventHandler2 = new global::System.EventHandler(this.sprSchITR2FA2_Enter);
                global::FarPoint.Win.Spread.FpSpread fpSpread = this._sprSchITR2FA2;
                if (fpSpread != null)
                {
                    fpSpread.ComboCloseUp -= EditorNotifyEventHandler;
                    ((Control)fpSpread).MouseDown -= MouseEventHandler;
                    ((Control)fpSpread).Leave -= EventHandler;
                    ((Control)fpSpread).Enter -= EventHandler2;
                }

                this._sprSchITR2FA2 = value;
                fpSpread = this._sprSchITR2FA2;
                if (fpSpread != null)
                {
                    fpSpread.ComboCloseUp += EditorNotifyEventHandler;
                    ((Control)fpSpread).MouseDown += MouseEventHandler;
                    ((Control)fpSpread).Leave += EventHandler;
                    ((Control)fpSpread).Enter += EventHandler2;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FA2_Sheet1
        {
            get
            {
                return this._sprSchITR2FA2_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._sprSchITR2FA2_Sheet1 = value;
            }
        }

        internal virtual Label Label440
        {
            get
            {
                return this._Label440;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label440 = value;
            }
        }

        internal virtual Label Label441
        {
            get
            {
                return this._Label441;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label441 = value;
            }
        }

        internal virtual Label Label442
        {
            get
            {
                return this._Label442;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label442 = value;
            }
        }

        internal virtual TabPage TabPage32
        {
            get
            {
                return this._TabPage32;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._TabPage32 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprIndPL
        {
            get
            {
                return this._sprIndPL;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var buttonClickedEventHandler = new global::FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprIndPL_ButtonClicked);
                var changeEventHandler1 = new global::FarPoint.Win.Spread.ChangeEventHandler(this.sprIndPL_Change);
                global::FarPoint.Win.Spread.FpSpread fpSpread = this._sprIndPL;
                if (fpSpread != null)
                {
                    fpSpread.ButtonClicked -= buttonClickedEventHandler;
                    fpSpread.Change -= changeEventHandler1;
                }

                this._sprIndPL = value;
                fpSpread = this._sprIndPL;
                if (fpSpread != null)
                {
                    fpSpread.ButtonClicked += buttonClickedEventHandler;
                    fpSpread.Change += changeEventHandler1;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprIndPL_Sheet1
        {
            get
            {
                return this._sprIndPL_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._sprIndPL_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprManu_Ac_Ind
        {
            get
            {
                return this._sprManu_Ac_Ind;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var ChangeEventHandler = new global::FarPoint.Win.Spread.ChangeEventHandler(this.sprManu_Ac_Ind_Change);
                FarPoint.Win.Spread.FpSpread fpSpread = this._sprManu_Ac_Ind;
                if (fpSpread != null)
                {
                    fpSpread.Change -= ChangeEventHandler;
                }

                this._sprManu_Ac_Ind = value;
                fpSpread = this._sprManu_Ac_Ind;
                if (fpSpread != null)
                {
                    fpSpread.Change += ChangeEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprManu_Ac_Ind_Sheet1
        {
            get
            {
                return this._sprManu_Ac_Ind_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._sprManu_Ac_Ind_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread spr_Trading_Ind
        {
            get
            {
                return this._spr_Trading_Ind;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var buttonClickedEventHandler1 = new global::FarPoint.Win.Spread.EditorNotifyEventHandler(this.spr_Trading_Ind_ButtonClicked);
                var changeEventHandler = new global::FarPoint.Win.Spread.ChangeEventHandler(this.spr_Trading_Ind_Change);
                global::FarPoint.Win.Spread.FpSpread fpSpread = this._spr_Trading_Ind;
                if (fpSpread != null)
                {
                    fpSpread.ButtonClicked -= buttonClickedEventHandler1;
                    fpSpread.Change -= changeEventHandler;
                }

                this._spr_Trading_Ind = value;
                fpSpread = this._spr_Trading_Ind;
                if (fpSpread != null)
                {
                    fpSpread.ButtonClicked += buttonClickedEventHandler1;
                    fpSpread.Change += changeEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView spr_Trading_Ind_Sheet1
        {
            get
            {
                return this._spr_Trading_Ind_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._spr_Trading_Ind_Sheet1 = value;
            }
        }

        internal virtual Label Label443
        {
            get
            {
                return this._Label443;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label443 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprFrnCompImmediatePrntCompDtls
        {
            get
            {
                return this._sprFrnCompImmediatePrntCompDtls;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var MouseEventHandler = new global::System.Windows.Forms.MouseEventHandler(this.sprFrnCompImmediatePrntCompDtls_MouseDown);
                var EventHandler = new global::System.EventHandler(this.sprFrnCompImmediatePrntCompDtls_Leave);
                var EventHandler2 = new global::System.EventHandler(this.sprFrnCompImmediatePrntCompDtls_Enter);
                var AdvanceEventHandler = new global::FarPoint.Win.Spread.AdvanceEventHandler(this.sprFrnCompImmediatePrntCompDtls_Advance);
                global::FarPoint.Win.Spread.FpSpread fpSpread = this._sprFrnCompImmediatePrntCompDtls;
                if (fpSpread != null)
                {
                    ((Control)fpSpread).MouseDown -= MouseEventHandler;
                    ((Control)fpSpread).Leave -= EventHandler;
                    ((Control)fpSpread).Enter -= EventHandler2;
                    fpSpread.Advance -= AdvanceEventHandler;
                }

                this._sprFrnCompImmediatePrntCompDtls = value;
                fpSpread = this._sprFrnCompImmediatePrntCompDtls;
                if (fpSpread != null)
                {
                    ((Control)fpSpread).MouseDown += MouseEventHandler;
                    ((Control)fpSpread).Leave += EventHandler;
                    ((Control)fpSpread).Enter += EventHandler2;
                    fpSpread.Advance += AdvanceEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprFrnCompImmediatePrntCompDtls_Sheet1
        {
            get
            {
                return this._sprFrnCompImmediatePrntCompDtls_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._sprFrnCompImmediatePrntCompDtls_Sheet1 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprFrnCompUltimatePrntCompDtls
        {
            get
            {
                return this._sprFrnCompUltimatePrntCompDtls;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var MouseEventHandler = new global::System.Windows.Forms.MouseEventHandler(this.sprFrnCompUltimatePrntCompDtls_MouseDown);
                var EventHandler = new global::System.EventHandler(this.sprFrnCompUltimatePrntCompDtls_Leave);
                var EventHandler2 = new global::System.EventHandler(this.sprFrnCompUltimatePrntCompDtls_Enter);
                var AdvanceEventHandler = new global::FarPoint.Win.Spread.AdvanceEventHandler(this.sprFrnCompUltimatePrntCompDtls_Advance);
                global::FarPoint.Win.Spread.FpSpread fpSpread = this._sprFrnCompUltimatePrntCompDtls;
                if (fpSpread != null)
                {
                    ((Control)fpSpread).MouseDown -= MouseEventHandler;
                    ((Control)fpSpread).Leave -= EventHandler;
                    ((Control)fpSpread).Enter -= EventHandler2;
                    fpSpread.Advance -= AdvanceEventHandler;
                }

                this._sprFrnCompUltimatePrntCompDtls = value;
                fpSpread = this._sprFrnCompUltimatePrntCompDtls;
                if (fpSpread != null)
                {
                    ((Control)fpSpread).MouseDown += MouseEventHandler;
                    ((Control)fpSpread).Leave += EventHandler;
                    ((Control)fpSpread).Enter += EventHandler2;
                    fpSpread.Advance += AdvanceEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprFrnCompUltimatePrntCompDtls_Sheet1
        {
            get
            {
                return this._sprFrnCompUltimatePrntCompDtls_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._sprFrnCompUltimatePrntCompDtls_Sheet1 = value;
            }
        }

        internal virtual Label Label444
        {
            get
            {
                return this._Label444;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label444 = value;
            }
        }

        internal virtual GroupBox grbBSDetail
        {
            get
            {
                return this._grbBSDetail;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._grbBSDetail = value;
            }
        }

        internal virtual Button btnSave
        {
            get
            {
                return this._btnSave;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var EventHandler = new global::System.EventHandler(this.btnSave_Click);
                var button1 = this._btnSave;
                if (button1 != null)
                {
                    button1.Click -= EventHandler;
                }

                this._btnSave = value;
                button1 = this._btnSave;
                if (button1 != null)
                {
                    button1.Click += EventHandler;
                }
            }
        }
    }
}
