using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.ApplicationServices;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    [Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class frmITR4_24 : System.Windows.Forms.Form
    {
        private TextBox _txtIncreliefus89AOS;

        internal virtual TextBox txtIncreliefus89AOS
        {
            get { return _txtIncreliefus89AOS; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler a = txtDed57iia_TextChanged;
                var x = _txtIncreliefus89AOS;
                if (x != null)
                    x.TextChanged -= a;

                _txtIncreliefus89AOS = value;
                x = _txtIncreliefus89AOS;
                if (x != null)
                    x.TextChanged += a;
            }
        }

        private System.Windows.Forms.Label _Label183;

        internal virtual Label Label183
        {
            get { return _Label183; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label183 = value; }
        }

        private System.Windows.Forms.ComboBox _cboNewTaxRegime;

        internal virtual ComboBox cboNewTaxRegime
        {
            get { return _cboNewTaxRegime; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler a = cboNewTaxRegime_SelectedIndexChanged;
                var x = _cboNewTaxRegime;
                if (x != null)
                    x.SelectedIndexChanged -= a;

                _cboNewTaxRegime = value;
                x = _cboNewTaxRegime;
                if (x != null)
                    x.SelectedIndexChanged += a;
            }
        }

        private System.Windows.Forms.Label _lblITR4;

        internal virtual Label lblITR4
        {
            get { return _lblITR4; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _lblITR4 = value; }
        }

        private System.Windows.Forms.Label _Label185;

        internal virtual Label Label185
        {
            get { return _Label185; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label185 = value; }
        }

        private System.Windows.Forms.ComboBox _cboOutNewTax;

        internal virtual ComboBox cboOutNewTax
        {
            get { return _cboOutNewTax; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler a = cboOutNewTax_SelectedIndexChanged;
                var x = _cboOutNewTax;
                if (x != null)
                    x.SelectedIndexChanged -= a;

                _cboOutNewTax = value;
                x = _cboOutNewTax;
                if (x != null)
                    x.SelectedIndexChanged += a;
            }
        }

        private System.Windows.Forms.Label _Label1;

        internal virtual Label Label1
        {
            get { return _Label1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label1 = value; }
        }

        private System.Windows.Forms.TextBox _txtForm10IEAAckNo;

        internal virtual TextBox txtForm10IEAAckNo
        {
            get { return _txtForm10IEAAckNo; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtForm10IEAAckNo = value; }
        }

        private System.Windows.Forms.MaskedTextBox _mskForm10IEADate;

        internal virtual MaskedTextBox mskForm10IEADate
        {
            get { return _mskForm10IEADate; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _mskForm10IEADate = value; }
        }

        private System.Windows.Forms.Label _Label173;

        internal virtual Label Label173
        {
            get { return _Label173; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label173 = value; }
        }

        private System.Windows.Forms.Label _Label174;

        internal virtual Label Label174
        {
            get { return _Label174; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label174 = value; }
        }

        private System.Windows.Forms.Label _Label186;

        internal virtual Label Label186
        {
            get { return _Label186; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label186 = value; }
        }

        private System.Windows.Forms.Label _Label187;

        internal virtual Label Label187
        {
            get { return _Label187; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label187 = value; }
        }

        private System.Windows.Forms.Label _Label188;

        internal virtual Label Label188
        {
            get { return _Label188; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label188 = value; }
        }

        private System.Windows.Forms.Label _Label189;

        internal virtual Label Label189
        {
            get { return _Label189; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label189 = value; }
        }

        private System.Windows.Forms.PictureBox _piclocknewregime;

        internal virtual PictureBox piclocknewregime
        {
            get { return _piclocknewregime; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler a = piclocknewregime_Click;
                var x = _piclocknewregime;
                if (x != null)
                    x.Click -= a;

                _piclocknewregime = value;
                x = _piclocknewregime;
                if (x != null)
                    x.Click += a;
            }
        }

        private System.Windows.Forms.TextBox _txtGTO44ADACash;

        internal virtual TextBox txtGTO44ADACash
        {
            get { return _txtGTO44ADACash; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler a = txtGTO44ADAOther_TextChanged;
                var x = _txtGTO44ADACash;
                if (x != null)
                    x.TextChanged -= a;

                _txtGTO44ADACash = value;
                x = _txtGTO44ADACash;
                if (x != null)
                    x.TextChanged += a;
            }
        }

        private System.Windows.Forms.TextBox _txtGTO44ADAOther;

        internal virtual TextBox txtGTO44ADAOther
        {
            get { return _txtGTO44ADAOther; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler a = txtGTO44ADAOther_TextChanged;
                var x = _txtGTO44ADAOther;
                if (x != null)
                    x.TextChanged -= a;

                _txtGTO44ADAOther = value;
                x = _txtGTO44ADAOther;
                if (x != null)
                    x.TextChanged += a;
            }
        }

        private System.Windows.Forms.TextBox _txtGTO44ADAaccount;

        internal virtual TextBox txtGTO44ADAaccount
        {
            get { return _txtGTO44ADAaccount; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler a = txtGTO44ADAOther_TextChanged;
                var x = _txtGTO44ADAaccount;
                if (x != null)
                    x.TextChanged -= a;

                _txtGTO44ADAaccount = value;
                x = _txtGTO44ADAaccount;
                if (x != null)
                    x.TextChanged += a;
            }
        }

        private System.Windows.Forms.TextBox _txtGTOCash;

        internal virtual TextBox txtGTOCash
        {
            get { return _txtGTOCash; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler a = txtGTOother_TextChanged;
                var x = _txtGTOCash;
                if (x != null)
                    x.TextChanged -= a;

                _txtGTOCash = value;
                x = _txtGTOCash;
                if (x != null)
                    x.TextChanged += a;
            }
        }

        private System.Windows.Forms.Label _Label480;

        internal virtual Label Label480
        {
            get { return _Label480; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label480 = value; }
        }

        private FarPoint.Win.Spread.FpSpread _spr80U;

        internal virtual FarPoint.Win.Spread.FpSpread spr80U
        {
            get { return _spr80U; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var a = new FarPoint.Win.Spread.AdvanceEventHandler(spr80U_Advance);
                var b = new System.EventHandler(spr80U_Enter);
                var c = new System.EventHandler(spr80U_Leave);
                var e = new MouseEventHandler(spr80U_MouseDown);

                var fpspr = _spr80U;
                if ((fpspr != null))
                {
                    fpspr.Advance -= a;
                    fpspr.Enter -= b;
                    fpspr.Leave -= c;
                    fpspr.MouseDown -= e;
                }

                _spr80U = value;
                fpspr = _spr80U;
                if ((fpspr != null))
                {
                    fpspr.Advance += a;
                    fpspr.Enter += b;
                    fpspr.Leave += c;
                    fpspr.MouseDown += e;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _spr80U_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView spr80U_Sheet1
        {
            get { return _spr80U_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _spr80U_Sheet1 = value; }
        }

        private System.Windows.Forms.Label _Label474;

        internal virtual Label Label474
        {
            get { return _Label474; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label474 = value; }
        }

        private FarPoint.Win.Spread.FpSpread _spr80DD;

        internal virtual FarPoint.Win.Spread.FpSpread spr80DD
        {
            get { return _spr80DD; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var a = new FarPoint.Win.Spread.AdvanceEventHandler(spr80DD_Advance);
                var b = new System.EventHandler(spr80DD_Enter);
                var c = new System.EventHandler(spr80DD_Leave);
                var e = new MouseEventHandler(spr80DD_MouseDown);

                var fpspr = _spr80DD;
                if ((fpspr != null))
                {
                    fpspr.Advance -= a;
                    fpspr.Enter -= b;
                    fpspr.Leave -= c;
                    fpspr.MouseDown -= e;
                }

                _spr80DD = value;
                fpspr = _spr80DD;
                if ((fpspr != null))
                {
                    fpspr.Advance += a;
                    fpspr.Enter += b;
                    fpspr.Leave += c;
                    fpspr.MouseDown += e;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _spr80DD_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView spr80DD_Sheet1
        {
            get { return _spr80DD_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _spr80DD_Sheet1 = value; }
        }

        private TextBox _txt80GGCOther;

        internal virtual TextBox txt80GGCOther
        {
            get { return _txt80GGCOther; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txt80GGCOther = value; }
        }

        private TextBox _txt80GGCCash;

        internal virtual TextBox txt80GGCCash
        {
            get { return _txt80GGCCash; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txt80GGCCash = value; }
        }

        private TextBox _txt80GGCeligibleamt;

        internal virtual TextBox txt80GGCeligibleamt
        {
            get { return _txt80GGCeligibleamt; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txt80GGCeligibleamt = value; }
        }

        private TextBox _txt80GGCTotal;

        internal virtual TextBox txt80GGCTotal
        {
            get { return _txt80GGCTotal; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txt80GGCTotal = value; }
        }

        private System.Windows.Forms.Label _Label473;

        internal virtual Label Label473
        {
            get { return _Label473; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label473 = value; }
        }

        private FarPoint.Win.Spread.FpSpread _spr80GGC;

        internal virtual FarPoint.Win.Spread.FpSpread spr80GGC
        {
            get { return _spr80GGC; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var a = new FarPoint.Win.Spread.AdvanceEventHandler(spr80GGC_Advance);
                var b = new MouseEventHandler(spr80GGC_MouseDown);
                var c = new System.EventHandler(spr80GGC_Leave);
                var e = new System.EventHandler(spr80GGC_Enter);
                var f = new FarPoint.Win.Spread.ChangeEventHandler(spr80GGC_Change);

                var fpspr = _spr80GGC;
                if ((fpspr != null))
                {
                    fpspr.Advance -= a;
                    fpspr.MouseDown -= b;
                    fpspr.Leave -= c;
                    fpspr.Enter -= e;
                    fpspr.Change -= f;
                }

                _spr80GGC = value;
                fpspr = _spr80GGC;
                if ((fpspr != null))
                {
                    fpspr.Advance += a;
                    fpspr.MouseDown += b;
                    fpspr.Leave += c;
                    fpspr.Enter += e;
                    fpspr.Change += f;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _spr80GGC_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView spr80GGC_Sheet1
        {
            get { return _spr80GGC_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _spr80GGC_Sheet1 = value; }
        }

        private System.Windows.Forms.ComboBox _cboITRDueDate;

        internal virtual System.Windows.Forms.ComboBox cboITRDueDate
        {
            get { return _cboITRDueDate; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboITRDueDate = value; }
        }

        private System.Windows.Forms.Label _Label466;

        internal virtual Label Label466
        {
            get { return _Label466; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label466 = value; }
        }

        private System.Windows.Forms.TextBox _txtGTO44AD;

        internal virtual TextBox txtGTO44AD
        {
            get { return _txtGTO44AD; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtGTO44AD = value; }
        }

        private System.Windows.Forms.CheckBox _chkprintdate;

        internal virtual System.Windows.Forms.CheckBox chkprintdate
        {
            get { return _chkprintdate; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _chkprintdate = value; }
        }

        private System.Windows.Forms.CheckBox _ChkuploadITR;

        internal virtual System.Windows.Forms.CheckBox ChkuploadITR
        {
            get { return _ChkuploadITR; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _ChkuploadITR = value; }
        }

        private System.Windows.Forms.CheckBox _chkPDF;

        internal virtual System.Windows.Forms.CheckBox chkPDF
        {
            get { return _chkPDF; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _chkPDF = value; }
        }
    }
}
