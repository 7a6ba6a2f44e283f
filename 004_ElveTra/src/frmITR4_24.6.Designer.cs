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

        internal virtual Label Label183
        {
            get { return _Label183; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label183 = value; }
        }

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

        internal virtual Label lblITR4
        {
            get { return _lblITR4; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _lblITR4 = value; }
        }

        internal virtual Label Label185
        {
            get { return _Label185; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label185 = value; }
        }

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

        internal virtual Label Label1
        {
            get { return _Label1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label1 = value; }
        }

        internal virtual TextBox txtForm10IEAAckNo
        {
            get { return _txtForm10IEAAckNo; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtForm10IEAAckNo = value; }
        }

        internal virtual MaskedTextBox mskForm10IEADate
        {
            get { return _mskForm10IEADate; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _mskForm10IEADate = value; }
        }

        internal virtual Label Label173
        {
            get { return _Label173; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label173 = value; }
        }

        internal virtual Label Label174
        {
            get { return _Label174; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label174 = value; }
        }

        internal virtual Label Label186
        {
            get { return _Label186; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label186 = value; }
        }

        internal virtual Label Label187
        {
            get { return _Label187; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label187 = value; }
        }

        internal virtual Label Label188
        {
            get { return _Label188; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label188 = value; }
        }

        internal virtual Label Label189
        {
            get { return _Label189; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label189 = value; }
        }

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

        internal virtual Label Label480
        {
            get { return _Label480; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label480 = value; }
        }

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

        internal virtual FarPoint.Win.Spread.SheetView spr80U_Sheet1
        {
            get { return _spr80U_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _spr80U_Sheet1 = value; }
        }

        internal virtual Label Label474
        {
            get { return _Label474; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label474 = value; }
        }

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

        internal virtual FarPoint.Win.Spread.SheetView spr80DD_Sheet1
        {
            get { return _spr80DD_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _spr80DD_Sheet1 = value; }
        }

        internal virtual TextBox txt80GGCOther
        {
            get { return _txt80GGCOther; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txt80GGCOther = value; }
        }

        internal virtual TextBox txt80GGCCash
        {
            get { return _txt80GGCCash; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txt80GGCCash = value; }
        }

        internal virtual TextBox txt80GGCeligibleamt
        {
            get { return _txt80GGCeligibleamt; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txt80GGCeligibleamt = value; }
        }

        internal virtual TextBox txt80GGCTotal
        {
            get { return _txt80GGCTotal; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txt80GGCTotal = value; }
        }

        internal virtual Label Label473
        {
            get { return _Label473; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label473 = value; }
        }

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

        internal virtual FarPoint.Win.Spread.SheetView spr80GGC_Sheet1
        {
            get { return _spr80GGC_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _spr80GGC_Sheet1 = value; }
        }

        internal virtual System.Windows.Forms.ComboBox cboITRDueDate
        {
            get { return _cboITRDueDate; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboITRDueDate = value; }
        }

        internal virtual Label Label466
        {
            get { return _Label466; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label466 = value; }
        }

        internal virtual TextBox txtGTO44AD
        {
            get { return _txtGTO44AD; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtGTO44AD = value; }
        }

        internal virtual System.Windows.Forms.CheckBox chkprintdate
        {
            get { return _chkprintdate; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _chkprintdate = value; }
        }

        internal virtual System.Windows.Forms.CheckBox ChkuploadITR
        {
            get { return _ChkuploadITR; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _ChkuploadITR = value; }
        }

        internal virtual System.Windows.Forms.CheckBox chkPDF
        {
            get { return _chkPDF; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _chkPDF = value; }
        }
    }
}
