namespace ElveTra
{
    using Microsoft.VisualBasic.CompilerServices;
    using System;
    using System.Runtime.CompilerServices;
    using System.Windows.Forms;

    public partial class frmITR2U_24 : Form
    {
        internal virtual System.Windows.Forms.TextBox txtITRUAmtRefundable
        {
            get
            {
                return this._txtITRUAmtRefundable;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.txtITRUAmtPayable_TextChanged);
                if (this._txtITRUAmtRefundable != null)
                {
                    this._txtITRUAmtRefundable.TextChanged -= handler;
                }
                this._txtITRUAmtRefundable = value;
                if (this._txtITRUAmtRefundable != null)
                {
                    this._txtITRUAmtRefundable.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtITRUSal
        {
            get
            {
                return this._txtITRUSal;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.txtITRUSal_TextChanged);
                if (this._txtITRUSal != null)
                {
                    this._txtITRUSal.TextChanged -= handler;
                }
                this._txtITRUSal = value;
                if (this._txtITRUSal != null)
                {
                    this._txtITRUSal.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label517
        {
            get
            {
                return this._Label517;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label517 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label518
        {
            get
            {
                return this._Label518;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label518 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label519
        {
            get
            {
                return this._Label519;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label519 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label520
        {
            get
            {
                return this._Label520;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label520 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label521
        {
            get
            {
                return this._Label521;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label521 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label522
        {
            get
            {
                return this._Label522;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label522 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label523
        {
            get
            {
                return this._Label523;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label523 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label524
        {
            get
            {
                return this._Label524;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label524 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label525
        {
            get
            {
                return this._Label525;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label525 = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkPDF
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

        internal virtual System.Windows.Forms.Label Label526
        {
            get
            {
                return this._Label526;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label526 = value;
            }
        }

        internal virtual System.Windows.Forms.MaskedTextBox mskDate148
        {
            get
            {
                return this._mskDate148;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._mskDate148 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtDINNo
        {
            get
            {
                return this._txtDINNo;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.txtDINNo_TextChanged);
                if (this._txtDINNo != null)
                {
                    this._txtDINNo.TextChanged -= handler;
                }
                this._txtDINNo = value;
                if (this._txtDINNo != null)
                {
                    this._txtDINNo.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label527
        {
            get
            {
                return this._Label527;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label527 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label528
        {
            get
            {
                return this._Label528;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label528 = value;
            }
        }
        private void txtFirstName_MouseEnter(object sender, EventArgs e)
        {
            this.ToolTip1.SetToolTip(this.txtFirstName, "First Name");
        }

        private void txtMiddleName_MouseEnter(object sender, EventArgs e)
        {
            this.ToolTip1.SetToolTip(this.txtMiddleName, "Middle Name");
        }

        private void txtLastName_MouseEnter(object sender, EventArgs e)
        {
            this.ToolTip1.SetToolTip(this.txtLastName, "Last Name");
        }

        private void ToolTip1_Draw(object sender, DrawToolTipEventArgs e)
        {
            e.DrawBackground();
            e.DrawBorder();
            e.DrawText();
        }

        private void btnPrev_Click(object sender, EventArgs e)
        {
            if (this.TabControl1.SelectedIndex > 0)
            {
                this.TabControl1.SelectTab(this.TabControl1.SelectedIndex - 1);
            }
        }

        private void btnNext_Click(object sender, EventArgs e)
        {
            if (this.TabControl1.SelectedIndex < (this.TabControl1.TabCount - 1))
            {
                this.TabControl1.SelectTab(this.TabControl1.SelectedIndex + 1);
            }
        }
    }
}
