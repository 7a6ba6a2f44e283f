using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR3_25 : global::System.Windows.Forms.Form
    {
        internal virtual global::System.Windows.Forms.Label Label451
        {
            get
            {
                return this._Label451;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label451 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtTaxDeferredPayableCY
        {
            get
            {
                return this._txtTaxDeferredPayableCY;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtTaxDeferredPayableCY = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label454
        {
            get
            {
                return this._Label454;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label454 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label455
        {
            get
            {
                return this._Label455;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label455 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtSchedule80IA
        {
            get
            {
                return this._txtSchedule80IA;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtSchedule80IA = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label456
        {
            get
            {
                return this._Label456;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label456 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label417
        {
            get
            {
                return this._Label417;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label417 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprESOP
        {
            get
            {
                return this._sprESOP;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.EditorNotifyEventHandler value2 = new global::FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprESOP_ButtonClicked);
                global::FarPoint.Win.Spread.ChangeEventHandler value3 = new global::FarPoint.Win.Spread.ChangeEventHandler(this.sprESOP_Change);
                global::FarPoint.Win.Spread.FpSpread fpSpread = this._sprESOP;
                if (fpSpread != null)
                {
                    fpSpread.ButtonClicked -= value2;
                    fpSpread.Change -= value3;
                }
                this._sprESOP = value;
                fpSpread = this._sprESOP;
                if (fpSpread != null)
                {
                    fpSpread.ButtonClicked += value2;
                    fpSpread.Change += value3;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprESOP_Sheet1
        {
            get
            {
                return this._sprESOP_Sheet1;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprESOP_Sheet1 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtTotalTaxAttributedAmt
        {
            get
            {
                return this._txtTotalTaxAttributedAmt;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtTotalTaxAttributedAmt = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label lblITR3
        {
            get
            {
                return this._lblITR3;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._lblITR3 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TabPage TabPage32
        {
            get
            {
                return this._TabPage32;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._TabPage32 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label379
        {
            get
            {
                return this._Label379;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label379 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtTotalVDACG
        {
            get
            {
                return this._txtTotalVDACG;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtCGC2_TextChanged);
                global::System.Windows.Forms.TextBox textBox = this._txtTotalVDACG;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }
                this._txtTotalVDACG = value;
                textBox = this._txtTotalVDACG;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label155
        {
            get
            {
                return this._Label155;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label155 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label252
        {
            get
            {
                return this._Label252;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label252 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label400
        {
            get
            {
                return this._Label400;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label400 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label457
        {
            get
            {
                return this._Label457;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label457 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label458
        {
            get
            {
                return this._Label458;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label458 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtCGC2
        {
            get
            {
                return this._txtCGC2;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtCGC2_TextChanged);
                EventHandler value3 = new EventHandler(this.txtTotalCG_TextChanged);
                global::System.Windows.Forms.TextBox textBox = this._txtCGC2;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                    textBox.TextChanged -= value3;
                }
                this._txtCGC2 = value;
                textBox = this._txtCGC2;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                    textBox.TextChanged += value3;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label459
        {
            get
            {
                return this._Label459;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label459 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label461
        {
            get
            {
                return this._Label461;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label461 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtBTI4e
        {
            get
            {
                return this._txtBTI4e;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtSalIncome_TextChanged);
                global::System.Windows.Forms.TextBox textBox = this._txtBTI4e;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }
                this._txtBTI4e = value;
                textBox = this._txtBTI4e;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label460
        {
            get
            {
                return this._Label460;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label460 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprTCS
        {
            get
            {
                return this._sprTCS;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.ChangeEventHandler value2 = new global::FarPoint.Win.Spread.ChangeEventHandler(this.sprTCS_Change);
                global::FarPoint.Win.Spread.AdvanceEventHandler value3 = new global::FarPoint.Win.Spread.AdvanceEventHandler(this.sprTCS_Advance);
                global::System.Windows.Forms.MouseEventHandler value4 = new global::System.Windows.Forms.MouseEventHandler(this.sprTCS_MouseDown);
                EventHandler value5 = new EventHandler(this.sprTCS_Enter);
                EventHandler value6 = new EventHandler(this.sprTCS_Leave);
                global::FarPoint.Win.Spread.EditorNotifyEventHandler value7 = new global::FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprTCS_ComboCloseUp);
                global::FarPoint.Win.Spread.FpSpread fpSpread = this._sprTCS;
                if (fpSpread != null)
                {
                    fpSpread.Change -= value2;
                    fpSpread.Advance -= value3;
                    fpSpread.MouseDown -= value4;
                    fpSpread.Enter -= value5;
                    fpSpread.Leave -= value6;
                    fpSpread.ComboCloseUp -= value7;
                }
                this._sprTCS = value;
                fpSpread = this._sprTCS;
                if (fpSpread != null)
                {
                    fpSpread.Change += value2;
                    fpSpread.Advance += value3;
                    fpSpread.MouseDown += value4;
                    fpSpread.Enter += value5;
                    fpSpread.Leave += value6;
                    fpSpread.ComboCloseUp += value7;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TabPage TabPage1
        {
            get
            {
                return this._TabPage1;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._TabPage1 = value;
            }
        }

        internal virtual global::System.Windows.Forms.MaskedTextBox mskDOBC
        {
            get
            {
                return this._mskDOBC;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._mskDOBC = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtAggrPaymentTrans
        {
            get
            {
                return this._txtAggrPaymentTrans;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtAggrPaymentTrans = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtNumberOfUsers
        {
            get
            {
                return this._txtNumberOfUsers;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtNumberOfUsers = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label423
        {
            get
            {
                return this._Label423;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label423 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label422
        {
            get
            {
                return this._Label422;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label422 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label421
        {
            get
            {
                return this._Label421;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label421 = value;
            }
        }

        internal virtual global::System.Windows.Forms.ComboBox cboSEP
        {
            get
            {
                return this._cboSEP;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._cboSEP = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label419
        {
            get
            {
                return this._Label419;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label419 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprclauseiv7provisio139iType
        {
            get
            {
                return this._sprclauseiv7provisio139iType;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                global::System.Windows.Forms.MouseEventHandler value2 = new global::System.Windows.Forms.MouseEventHandler(this.sprclauseiv7provisio139iType_MouseDown);
                global::FarPoint.Win.Spread.AdvanceEventHandler value3 = new global::FarPoint.Win.Spread.AdvanceEventHandler(this.sprclauseiv7provisio139iType_Advance);
                global::FarPoint.Win.Spread.FpSpread fpSpread = this._sprclauseiv7provisio139iType;
                if (fpSpread != null)
                {
                    fpSpread.MouseDown -= value2;
                    fpSpread.Advance -= value3;
                }
                this._sprclauseiv7provisio139iType = value;
                fpSpread = this._sprclauseiv7provisio139iType;
                if (fpSpread != null)
                {
                    fpSpread.MouseDown += value2;
                    fpSpread.Advance += value3;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprclauseiv7provisio139iType_Sheet1
        {
            get
            {
                return this._sprclauseiv7provisio139iType_Sheet1;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprclauseiv7provisio139iType_Sheet1 = value;
            }
        }

        internal virtual global::System.Windows.Forms.ComboBox cboclauseiv7provisio139i
        {
            get
            {
                return this._cboclauseiv7provisio139i;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._cboclauseiv7provisio139i = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label420
        {
            get
            {
                return this._Label420;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label420 = value;
            }
        }

        internal virtual global::System.Windows.Forms.MaskedTextBox mskForm10IEADate
        {
            get
            {
                return this._mskForm10IEADate;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._mskForm10IEADate = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtForm10IEAAckNo
        {
            get
            {
                return this._txtForm10IEAAckNo;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtForm10IEAAckNo = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label448
        {
            get
            {
                return this._Label448;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label448 = value;
            }
        }

        internal virtual global::System.Windows.Forms.ComboBox cboSubResident
        {
            get
            {
                return this._cboSubResident;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.cboSubResident_SelectedIndexChanged);
                global::System.Windows.Forms.ComboBox comboBox = this._cboSubResident;
                if (comboBox != null)
                {
                    comboBox.SelectedIndexChanged -= value2;
                }
                this._cboSubResident = value;
                comboBox = this._cboSubResident;
                if (comboBox != null)
                {
                    comboBox.SelectedIndexChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.GroupBox grbnonResident
        {
            get
            {
                return this._grbnonResident;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._grbnonResident = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label352
        {
            get
            {
                return this._Label352;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label352 = value;
            }
        }

        internal virtual global::System.Windows.Forms.ComboBox cboNonResJuri
        {
            get
            {
                return this._cboNonResJuri;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._cboNonResJuri = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label353
        {
            get
            {
                return this._Label353;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label353 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtNonResPeriod
        {
            get
            {
                return this._txtNonResPeriod;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtNonResPeriod = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtNonResTIN
        {
            get
            {
                return this._txtNonResTIN;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtNonResTIN = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label354
        {
            get
            {
                return this._Label354;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label354 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label29
        {
            get
            {
                return this._Label29;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label29 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label228
        {
            get
            {
                return this._Label228;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label228 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtNonResTIN2
        {
            get
            {
                return this._txtNonResTIN2;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtNonResTIN2 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label203
        {
            get
            {
                return this._Label203;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label203 = value;
            }
        }

        internal virtual global::System.Windows.Forms.ComboBox cboRep
        {
            get
            {
                return this._cboRep;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._cboRep = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtReprAadhar
        {
            get
            {
                return this._txtReprAadhar;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtReprAadhar = value;
            }
        }

        [AccessedThroughProperty("Label451")]
        private global::System.Windows.Forms.Label _Label451;

        [AccessedThroughProperty("txtTaxDeferredPayableCY")]
        private global::System.Windows.Forms.TextBox _txtTaxDeferredPayableCY;

        [AccessedThroughProperty("Label454")]
        private global::System.Windows.Forms.Label _Label454;

        [AccessedThroughProperty("Label455")]
        private global::System.Windows.Forms.Label _Label455;

        [AccessedThroughProperty("txtSchedule80IA")]
        private global::System.Windows.Forms.TextBox _txtSchedule80IA;

        [AccessedThroughProperty("Label456")]
        private global::System.Windows.Forms.Label _Label456;

        [AccessedThroughProperty("Label417")]
        private global::System.Windows.Forms.Label _Label417;

        [AccessedThroughProperty("sprESOP")]
        private global::FarPoint.Win.Spread.FpSpread _sprESOP;

        [AccessedThroughProperty("sprESOP_Sheet1")]
        private global::FarPoint.Win.Spread.SheetView _sprESOP_Sheet1;

        [AccessedThroughProperty("txtTotalTaxAttributedAmt")]
        private global::System.Windows.Forms.TextBox _txtTotalTaxAttributedAmt;

        [AccessedThroughProperty("lblITR3")]
        private global::System.Windows.Forms.Label _lblITR3;

        [AccessedThroughProperty("TabPage32")]
        private global::System.Windows.Forms.TabPage _TabPage32;

        [AccessedThroughProperty("Label379")]
        private global::System.Windows.Forms.Label _Label379;

        [AccessedThroughProperty("Label155")]
        private global::System.Windows.Forms.Label _Label155;

        [AccessedThroughProperty("Label252")]
        private global::System.Windows.Forms.Label _Label252;

        [AccessedThroughProperty("Label400")]
        private global::System.Windows.Forms.Label _Label400;

        [AccessedThroughProperty("Label457")]
        private global::System.Windows.Forms.Label _Label457;

        [AccessedThroughProperty("Label458")]
        private global::System.Windows.Forms.Label _Label458;

        [AccessedThroughProperty("Label459")]
        private global::System.Windows.Forms.Label _Label459;

        [AccessedThroughProperty("Label461")]
        private global::System.Windows.Forms.Label _Label461;

        [AccessedThroughProperty("Label460")]
        private global::System.Windows.Forms.Label _Label460;

        [AccessedThroughProperty("sprTCS")]
        private global::FarPoint.Win.Spread.FpSpread _sprTCS;

        [AccessedThroughProperty("TabPage1")]
        private global::System.Windows.Forms.TabPage _TabPage1;

        [AccessedThroughProperty("mskDOBC")]
        private global::System.Windows.Forms.MaskedTextBox _mskDOBC;

        [AccessedThroughProperty("txtAggrPaymentTrans")]
        private global::System.Windows.Forms.TextBox _txtAggrPaymentTrans;

        [AccessedThroughProperty("txtNumberOfUsers")]
        private global::System.Windows.Forms.TextBox _txtNumberOfUsers;

        [AccessedThroughProperty("Label423")]
        private global::System.Windows.Forms.Label _Label423;

        [AccessedThroughProperty("Label422")]
        private global::System.Windows.Forms.Label _Label422;

        [AccessedThroughProperty("Label421")]
        private global::System.Windows.Forms.Label _Label421;

        [AccessedThroughProperty("cboSEP")]
        private global::System.Windows.Forms.ComboBox _cboSEP;

        [AccessedThroughProperty("Label419")]
        private global::System.Windows.Forms.Label _Label419;

        [AccessedThroughProperty("sprclauseiv7provisio139iType")]
        private global::FarPoint.Win.Spread.FpSpread _sprclauseiv7provisio139iType;

        [AccessedThroughProperty("sprclauseiv7provisio139iType_Sheet1")]
        private global::FarPoint.Win.Spread.SheetView _sprclauseiv7provisio139iType_Sheet1;

        [AccessedThroughProperty("cboclauseiv7provisio139i")]
        private global::System.Windows.Forms.ComboBox _cboclauseiv7provisio139i;

        [AccessedThroughProperty("Label420")]
        private global::System.Windows.Forms.Label _Label420;

        [AccessedThroughProperty("mskForm10IEADate")]
        private global::System.Windows.Forms.MaskedTextBox _mskForm10IEADate;

        [AccessedThroughProperty("txtForm10IEAAckNo")]
        private global::System.Windows.Forms.TextBox _txtForm10IEAAckNo;

        [AccessedThroughProperty("Label448")]
        private global::System.Windows.Forms.Label _Label448;

        [AccessedThroughProperty("cboSubResident")]
        private global::System.Windows.Forms.ComboBox _cboSubResident;

        [AccessedThroughProperty("grbnonResident")]
        private global::System.Windows.Forms.GroupBox _grbnonResident;

        [AccessedThroughProperty("Label352")]
        private global::System.Windows.Forms.Label _Label352;

        [AccessedThroughProperty("cboNonResJuri")]
        private global::System.Windows.Forms.ComboBox _cboNonResJuri;

        [AccessedThroughProperty("Label353")]
        private global::System.Windows.Forms.Label _Label353;

        [AccessedThroughProperty("txtNonResPeriod")]
        private global::System.Windows.Forms.TextBox _txtNonResPeriod;

        [AccessedThroughProperty("txtNonResTIN")]
        private global::System.Windows.Forms.TextBox _txtNonResTIN;

        [AccessedThroughProperty("Label354")]
        private global::System.Windows.Forms.Label _Label354;

        [AccessedThroughProperty("Label29")]
        private global::System.Windows.Forms.Label _Label29;

        [AccessedThroughProperty("Label228")]
        private global::System.Windows.Forms.Label _Label228;

        [AccessedThroughProperty("txtNonResTIN2")]
        private global::System.Windows.Forms.TextBox _txtNonResTIN2;

        [AccessedThroughProperty("Label203")]
        private global::System.Windows.Forms.Label _Label203;

        [AccessedThroughProperty("cboRep")]
        private global::System.Windows.Forms.ComboBox _cboRep;

        [AccessedThroughProperty("txtReprAadhar")]
        private global::System.Windows.Forms.TextBox _txtReprAadhar;
    }
}
