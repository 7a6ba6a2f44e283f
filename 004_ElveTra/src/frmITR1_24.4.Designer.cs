using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR1_24 : Form
    {
        [AccessedThroughProperty("txtParents")]
        private TextBox _txtParents;

        [AccessedThroughProperty("txtDeduction")]
        private TextBox _txtDeduction;

        [AccessedThroughProperty("cboNewTaxRegime")]
        private ComboBox _cboNewTaxRegime;

        [AccessedThroughProperty("Label62")]
        private Label _Label62;

        [AccessedThroughProperty("Label315")]
        private Label _Label315;

        [AccessedThroughProperty("sprOSAccruDtls")]
        private FarPoint.Win.Spread.FpSpread _sprOSAccruDtls;

        [AccessedThroughProperty("sprOSAccruDtls_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprOSAccruDtls_Sheet1;

        [AccessedThroughProperty("sprTxPayment")]
        private FarPoint.Win.Spread.FpSpread _sprTxPayment;

        [AccessedThroughProperty("sprTxPayment_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprTxPayment_Sheet1;

        [AccessedThroughProperty("cboclauseiv7provisio139i")]
        private ComboBox _cboclauseiv7provisio139i;

        [AccessedThroughProperty("Label93")]
        private Label _Label93;

        [AccessedThroughProperty("sprclauseiv7provisio139iType")]
        private FarPoint.Win.Spread.FpSpread _sprclauseiv7provisio139iType;

        [AccessedThroughProperty("sprclauseiv7provisio139iType_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprclauseiv7provisio139iType_Sheet1;

        [AccessedThroughProperty("sprSal89A")]
        private FarPoint.Win.Spread.FpSpread _sprSal89A;

        [AccessedThroughProperty("sprSal89A_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprSal89A_Sheet1;

        [AccessedThroughProperty("txtSalNotified89A")]
        private TextBox _txtSalNotified89A;

        [AccessedThroughProperty("Label59")]
        private Label _Label59;

        [AccessedThroughProperty("txtSalOthNotified89A")]
        private TextBox _txtSalOthNotified89A;

        [AccessedThroughProperty("Label124")]
        private Label _Label124;

        [AccessedThroughProperty("txtIncreliefus89A")]
        private TextBox _txtIncreliefus89A;

        [AccessedThroughProperty("Label126")]
        private Label _Label126;

        [AccessedThroughProperty("txtIncreliefus89AOS")]
        private TextBox _txtIncreliefus89AOS;

        [AccessedThroughProperty("Label127")]
        private Label _Label127;

        [AccessedThroughProperty("lblITR1")]
        private Label _lblITR1;

        [AccessedThroughProperty("cboNewregmOUT")]
        private ComboBox _cboNewregmOUT;

        [AccessedThroughProperty("Label1")]
        private Label _Label1;

        [AccessedThroughProperty("piclocknewregime")]
        private PictureBox _piclocknewregime;

        [AccessedThroughProperty("Label474")]
        private Label _Label474;

        [AccessedThroughProperty("spr80DD")]
        private FarPoint.Win.Spread.FpSpread _spr80DD;

        [AccessedThroughProperty("spr80DD_Sheet1")]
        private FarPoint.Win.Spread.SheetView _spr80DD_Sheet1;

        [AccessedThroughProperty("txt80GGCOther")]
        private TextBox _txt80GGCOther;

        [AccessedThroughProperty("txt80GGCCash")]
        private TextBox _txt80GGCCash;

        [AccessedThroughProperty("txt80GGCeligibleamt")]
        private TextBox _txt80GGCeligibleamt;

        [AccessedThroughProperty("txt80GGCTotal")]
        private TextBox _txt80GGCTotal;

        [AccessedThroughProperty("Label473")]
        private Label _Label473;

        [AccessedThroughProperty("spr80GGC")]
        private FarPoint.Win.Spread.FpSpread _spr80GGC;

        [AccessedThroughProperty("spr80GGC_Sheet1")]
        private FarPoint.Win.Spread.SheetView _spr80GGC_Sheet1;

        [AccessedThroughProperty("Label480")]
        private Label _Label480;

        [AccessedThroughProperty("spr80U")]
        private FarPoint.Win.Spread.FpSpread _spr80U;

        [AccessedThroughProperty("spr80U_Sheet1")]
        private FarPoint.Win.Spread.SheetView _spr80U_Sheet1;

        [AccessedThroughProperty("cboITRDueDate")]
        private ComboBox _cboITRDueDate;

        [AccessedThroughProperty("Label466")]
        private Label _Label466;

        [AccessedThroughProperty("chkprintdate")]
        private CheckBox _chkprintdate;

        [AccessedThroughProperty("ChkuploadITR")]
        private CheckBox _ChkuploadITR;

        [AccessedThroughProperty("chkPDF")]
        private CheckBox _chkPDF;

        internal virtual TextBox txtParents
        {
            get
            {
                return this._txtParents;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtSelfAndFamily_TextChanged);
                TextBox txtParents = this._txtParents;
                if (txtParents != null)
                {
                    txtParents.TextChanged -= value2;
                }
                this._txtParents = value;
                txtParents = this._txtParents;
                if (txtParents != null)
                {
                    txtParents.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtDeduction
        {
            get
            {
                return this._txtDeduction;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtDeduction = value;
            }
        }

        internal virtual ComboBox cboNewTaxRegime
        {
            get
            {
                return this._cboNewTaxRegime;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.cboNewTaxRegime_SelectedIndexChanged);
                ComboBox cboNewTaxRegime = this._cboNewTaxRegime;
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

        internal virtual Label Label62
        {
            get
            {
                return this._Label62;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label62 = value;
            }
        }

        internal virtual Label Label315
        {
            get
            {
                return this._Label315;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label315 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprOSAccruDtls
        {
            get
            {
                return this._sprOSAccruDtls;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprOSAccruDtls = value;
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprOSAccruDtls_Sheet1
        {
            get
            {
                return this._sprOSAccruDtls_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprOSAccruDtls_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprTxPayment
        {
            get
            {
                return this._sprTxPayment;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value2 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprTxPayment_Advance);
                FarPoint.Win.Spread.ChangeEventHandler value3 = new FarPoint.Win.Spread.ChangeEventHandler(this.sprTxPayment_Change);
                MouseEventHandler value4 = new MouseEventHandler(this.sprTxPayment_MouseDown);
                FarPoint.Win.Spread.FpSpread sprTxPayment = this._sprTxPayment;
                if (sprTxPayment != null)
                {
                    sprTxPayment.Advance -= value2;
                    sprTxPayment.Change -= value3;
                    sprTxPayment.MouseDown -= value4;
                }
                this._sprTxPayment = value;
                sprTxPayment = this._sprTxPayment;
                if (sprTxPayment != null)
                {
                    sprTxPayment.Advance += value2;
                    sprTxPayment.Change += value3;
                    sprTxPayment.MouseDown += value4;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprTxPayment_Sheet1
        {
            get
            {
                return this._sprTxPayment_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprTxPayment_Sheet1 = value;
            }
        }

        internal virtual ComboBox cboclauseiv7provisio139i
        {
            get
            {
                return this._cboclauseiv7provisio139i;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._cboclauseiv7provisio139i = value;
            }
        }

        internal virtual Label Label93
        {
            get
            {
                return this._Label93;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label93 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprclauseiv7provisio139iType
        {
            get
            {
                return this._sprclauseiv7provisio139iType;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                MouseEventHandler value2 = new MouseEventHandler(this.sprclauseiv7provisio139iType_MouseDown);
                FarPoint.Win.Spread.AdvanceEventHandler value3 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprclauseiv7provisio139iType_Advance);
                FarPoint.Win.Spread.FpSpread sprclauseiv7provisio139iType = this._sprclauseiv7provisio139iType;
                if (sprclauseiv7provisio139iType != null)
                {
                    sprclauseiv7provisio139iType.MouseDown -= value2;
                    sprclauseiv7provisio139iType.Advance -= value3;
                }
                this._sprclauseiv7provisio139iType = value;
                sprclauseiv7provisio139iType = this._sprclauseiv7provisio139iType;
                if (sprclauseiv7provisio139iType != null)
                {
                    sprclauseiv7provisio139iType.MouseDown += value2;
                    sprclauseiv7provisio139iType.Advance += value3;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprclauseiv7provisio139iType_Sheet1
        {
            get
            {
                return this._sprclauseiv7provisio139iType_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprclauseiv7provisio139iType_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprSal89A
        {
            get
            {
                return this._sprSal89A;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler value2 = new FarPoint.Win.Spread.ChangeEventHandler(this.sprSal89A_Change);
                FarPoint.Win.Spread.AdvanceEventHandler value3 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprSal89A_Advance);
                MouseEventHandler value4 = new MouseEventHandler(this.sprSal89A_MouseDown);
                FarPoint.Win.Spread.FpSpread sprSal89A = this._sprSal89A;
                if (sprSal89A != null)
                {
                    sprSal89A.Change -= value2;
                    sprSal89A.Advance -= value3;
                    sprSal89A.MouseDown -= value4;
                }
                this._sprSal89A = value;
                sprSal89A = this._sprSal89A;
                if (sprSal89A != null)
                {
                    sprSal89A.Change += value2;
                    sprSal89A.Advance += value3;
                    sprSal89A.MouseDown += value4;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSal89A_Sheet1
        {
            get
            {
                return this._sprSal89A_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprSal89A_Sheet1 = value;
            }
        }

        internal virtual TextBox txtSalNotified89A
        {
            get
            {
                return this._txtSalNotified89A;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtSal_TextChanged);
                TextBox txtSalNotified89A = this._txtSalNotified89A;
                if (txtSalNotified89A != null)
                {
                    txtSalNotified89A.TextChanged -= value2;
                }
                this._txtSalNotified89A = value;
                txtSalNotified89A = this._txtSalNotified89A;
                if (txtSalNotified89A != null)
                {
                    txtSalNotified89A.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label59
        {
            get
            {
                return this._Label59;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label59 = value;
            }
        }

        internal virtual TextBox txtSalOthNotified89A
        {
            get
            {
                return this._txtSalOthNotified89A;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtSal_TextChanged);
                TextBox txtSalOthNotified89A = this._txtSalOthNotified89A;
                if (txtSalOthNotified89A != null)
                {
                    txtSalOthNotified89A.TextChanged -= value2;
                }
                this._txtSalOthNotified89A = value;
                txtSalOthNotified89A = this._txtSalOthNotified89A;
                if (txtSalOthNotified89A != null)
                {
                    txtSalOthNotified89A.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label124
        {
            get
            {
                return this._Label124;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label124 = value;
            }
        }

        internal virtual TextBox txtIncreliefus89A
        {
            get
            {
                return this._txtIncreliefus89A;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtSal_TextChanged);
                TextBox txtIncreliefus89A = this._txtIncreliefus89A;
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

        internal virtual Label Label126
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

        internal virtual TextBox txtIncreliefus89AOS
        {
            get
            {
                return this._txtIncreliefus89AOS;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtDed57iia_TextChanged);
                TextBox txtIncreliefus89AOS = this._txtIncreliefus89AOS;
                if (txtIncreliefus89AOS != null)
                {
                    txtIncreliefus89AOS.TextChanged -= value2;
                }
                this._txtIncreliefus89AOS = value;
                txtIncreliefus89AOS = this._txtIncreliefus89AOS;
                if (txtIncreliefus89AOS != null)
                {
                    txtIncreliefus89AOS.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label127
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

        internal virtual Label lblITR1
        {
            get
            {
                return this._lblITR1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._lblITR1 = value;
            }
        }

        internal virtual ComboBox cboNewregmOUT
        {
            get
            {
                return this._cboNewregmOUT;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.cboNewregmOUT_SelectedIndexChanged);
                ComboBox cboNewregmOUT = this._cboNewregmOUT;
                if (cboNewregmOUT != null)
                {
                    cboNewregmOUT.SelectedIndexChanged -= value2;
                }
                this._cboNewregmOUT = value;
                cboNewregmOUT = this._cboNewregmOUT;
                if (cboNewregmOUT != null)
                {
                    cboNewregmOUT.SelectedIndexChanged += value2;
                }
            }
        }

        internal virtual Label Label1
        {
            get
            {
                return this._Label1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label1 = value;
            }
        }

        internal virtual PictureBox piclocknewregime
        {
            get
            {
                return this._piclocknewregime;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.piclocknewregime_Click);
                PictureBox piclocknewregime = this._piclocknewregime;
                if (piclocknewregime != null)
                {
                    piclocknewregime.Click -= value2;
                }
                this._piclocknewregime = value;
                piclocknewregime = this._piclocknewregime;
                if (piclocknewregime != null)
                {
                    piclocknewregime.Click += value2;
                }
            }
        }

        internal virtual Label Label474
        {
            get
            {
                return this._Label474;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label474 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread spr80DD
        {
            get
            {
                return this._spr80DD;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value2 = new FarPoint.Win.Spread.AdvanceEventHandler(this.spr80DD_Advance);
                EventHandler value3 = new EventHandler(this.spr80DD_Enter);
                EventHandler value4 = new EventHandler(this.spr80DD_Leave);
                MouseEventHandler value5 = new MouseEventHandler(this.spr80DD_MouseDown);
                FarPoint.Win.Spread.FpSpread spr80DD = this._spr80DD;
                if (spr80DD != null)
                {
                    spr80DD.Advance -= value2;
                    spr80DD.Enter -= value3;
                    spr80DD.Leave -= value4;
                    spr80DD.MouseDown -= value5;
                }
                this._spr80DD = value;
                spr80DD = this._spr80DD;
                if (spr80DD != null)
                {
                    spr80DD.Advance += value2;
                    spr80DD.Enter += value3;
                    spr80DD.Leave += value4;
                    spr80DD.MouseDown += value5;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView spr80DD_Sheet1
        {
            get
            {
                return this._spr80DD_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._spr80DD_Sheet1 = value;
            }
        }

        internal virtual TextBox txt80GGCOther
        {
            get
            {
                return this._txt80GGCOther;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txt80GGCOther = value;
            }
        }

        internal virtual TextBox txt80GGCCash
        {
            get
            {
                return this._txt80GGCCash;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txt80GGCCash = value;
            }
        }

        internal virtual TextBox txt80GGCeligibleamt
        {
            get
            {
                return this._txt80GGCeligibleamt;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txt80GGCeligibleamt = value;
            }
        }

        internal virtual TextBox txt80GGCTotal
        {
            get
            {
                return this._txt80GGCTotal;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txt80GGCTotal = value;
            }
        }

        internal virtual Label Label473
        {
            get
            {
                return this._Label473;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label473 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread spr80GGC
        {
            get
            {
                return this._spr80GGC;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value2 = new FarPoint.Win.Spread.AdvanceEventHandler(this.spr80GGC_Advance);
                MouseEventHandler value3 = new MouseEventHandler(this.spr80GGC_MouseDown);
                EventHandler value4 = new EventHandler(this.spr80GGC_Leave);
                EventHandler value5 = new EventHandler(this.spr80GGC_Enter);
                FarPoint.Win.Spread.ChangeEventHandler value6 = new FarPoint.Win.Spread.ChangeEventHandler(this.spr80GGC_Change);
                FarPoint.Win.Spread.FpSpread spr80GGC = this._spr80GGC;
                if (spr80GGC != null)
                {
                    spr80GGC.Advance -= value2;
                    spr80GGC.MouseDown -= value3;
                    spr80GGC.Leave -= value4;
                    spr80GGC.Enter -= value5;
                    spr80GGC.Change -= value6;
                }
                this._spr80GGC = value;
                spr80GGC = this._spr80GGC;
                if (spr80GGC != null)
                {
                    spr80GGC.Advance += value2;
                    spr80GGC.MouseDown += value3;
                    spr80GGC.Leave += value4;
                    spr80GGC.Enter += value5;
                    spr80GGC.Change += value6;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView spr80GGC_Sheet1
        {
            get
            {
                return this._spr80GGC_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._spr80GGC_Sheet1 = value;
            }
        }

        internal virtual Label Label480
        {
            get
            {
                return this._Label480;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label480 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread spr80U
        {
            get
            {
                return this._spr80U;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value2 = new FarPoint.Win.Spread.AdvanceEventHandler(this.spr80U_Advance);
                EventHandler value3 = new EventHandler(this.spr80U_Enter);
                EventHandler value4 = new EventHandler(this.spr80U_Leave);
                MouseEventHandler value5 = new MouseEventHandler(this.spr80U_MouseDown);
                FarPoint.Win.Spread.FpSpread spr80U = this._spr80U;
                if (spr80U != null)
                {
                    spr80U.Advance -= value2;
                    spr80U.Enter -= value3;
                    spr80U.Leave -= value4;
                    spr80U.MouseDown -= value5;
                }
                this._spr80U = value;
                spr80U = this._spr80U;
                if (spr80U != null)
                {
                    spr80U.Advance += value2;
                    spr80U.Enter += value3;
                    spr80U.Leave += value4;
                    spr80U.MouseDown += value5;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView spr80U_Sheet1
        {
            get
            {
                return this._spr80U_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._spr80U_Sheet1 = value;
            }
        }

        internal virtual ComboBox cboITRDueDate
        {
            get
            {
                return this._cboITRDueDate;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._cboITRDueDate = value;
            }
        }

        internal virtual Label Label466
        {
            get
            {
                return this._Label466;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label466 = value;
            }
        }

        internal virtual CheckBox chkprintdate
        {
            get
            {
                return this._chkprintdate;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._chkprintdate = value;
            }
        }

        internal virtual CheckBox ChkuploadITR
        {
            get
            {
                return this._ChkuploadITR;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._ChkuploadITR = value;
            }
        }

        internal virtual CheckBox chkPDF
        {
            get
            {
                return this._chkPDF;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._chkPDF = value;
            }
        }
    }
}
