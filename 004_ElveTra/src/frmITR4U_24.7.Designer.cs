using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR4U_24 : Form
    {
        internal virtual Label Label221
        {
            get { return _Label221; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label221 = value; }
        }

        internal virtual Label Label222
        {
            get { return _Label222; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label222 = value; }
        }

        internal virtual Label Label223
        {
            get { return _Label223; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label223 = value; }
        }

        internal virtual TextBox txtITRUTotIncPartBTI
        {
            get { return _txtITRUTotIncPartBTI; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtITRUTotIncPartBTI = value; }
        }

        internal virtual TextBox txtITRUBP
        {
            get { return _txtITRUBP; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtITRUSal_TextChanged;
                if (_txtITRUBP != null)
                    _txtITRUBP.TextChanged -= handler;
                _txtITRUBP = value;
                if (_txtITRUBP != null)
                    _txtITRUBP.TextChanged += handler;
            }
        }

        internal virtual Label Label224
        {
            get { return _Label224; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label224 = value; }
        }

        internal virtual Label Label225
        {
            get { return _Label225; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label225 = value; }
        }

        internal virtual TextBox txtITRUAmtRefundable
        {
            get { return _txtITRUAmtRefundable; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtITRUAmtPayable_TextChanged;
                if (_txtITRUAmtRefundable != null)
                    _txtITRUAmtRefundable.TextChanged -= handler;
                _txtITRUAmtRefundable = value;
                if (_txtITRUAmtRefundable != null)
                    _txtITRUAmtRefundable.TextChanged += handler;
            }
        }

        internal virtual TextBox txtITRUSal
        {
            get { return _txtITRUSal; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtITRUSal_TextChanged;
                if (_txtITRUSal != null)
                    _txtITRUSal.TextChanged -= handler;
                _txtITRUSal = value;
                if (_txtITRUSal != null)
                    _txtITRUSal.TextChanged += handler;
            }
        }

        internal virtual Label Label226
        {
            get { return _Label226; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label226 = value; }
        }

        internal virtual Label Label227
        {
            get { return _Label227; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label227 = value; }
        }

        internal virtual Label Label228
        {
            get { return _Label228; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label228 = value; }
        }

        internal virtual Label Label229
        {
            get { return _Label229; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label229 = value; }
        }

        internal virtual Label Label230
        {
            get { return _Label230; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label230 = value; }
        }

        internal virtual Label Label231
        {
            get { return _Label231; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label231 = value; }
        }

        internal virtual Label Label232
        {
            get { return _Label232; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label232 = value; }
        }

        internal virtual Label Label233
        {
            get { return _Label233; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label233 = value; }
        }

        internal virtual Label Label234
        {
            get { return _Label234; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label234 = value; }
        }

        internal virtual Label Label235
        {
            get { return _Label235; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label235 = value; }
        }

        internal virtual Label Label236
        {
            get { return _Label236; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label236 = value; }
        }

        internal virtual CheckBox chkPDF
        {
            get { return _chkPDF; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _chkPDF = value; }
        }

        internal virtual Label Label545
        {
            get { return _Label545; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label545 = value; }
        }

        internal virtual Label Label543
        {
            get { return _Label543; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label543 = value; }
        }

        internal virtual MaskedTextBox mskDate148
        {
            get { return _mskDate148; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _mskDate148 = value; }
        }

        internal virtual TextBox txtDINNo
        {
            get { return _txtDINNo; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtDINNo_TextChanged;
                if (_txtDINNo != null)
                    _txtDINNo.TextChanged -= handler;
                _txtDINNo = value;
                if (_txtDINNo != null)
                    _txtDINNo.TextChanged += handler;
            }
        }

        internal virtual Label Label544
        {
            get { return _Label544; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label544 = value; }
        }
    }
}
