using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR7_26 : System.Windows.Forms.Form
    {
        private TextBox _txtPartB38;
        private TextBox _txtPartB37iv;
        private TextBox _txtPartB37iiia;
        private TextBox _txtPartB37i;
        private TextBox _txtPartB37iiib;
        private TextBox _txtPartB37iiic;
        private TextBox _txtPartB37ii;
        private TextBox _txtPartB34v;
        private TextBox _txtPartB34iv;
        private TextBox _txtSumPartB36;
        private TextBox _txttotalPartB34vi;
        private TextBox _txtPartB34iii;
        private TextBox _txtPartB35;
        private TextBox _txtPartB33vii;
        private TextBox _txtPartB34ii;
        private TextBox _txtPartB34i;
        private TextBox _txttotalPartB33x;
        private TextBox _txtPartB33ix;
        private TextBox _txtPartB33viii;
        private TextBox _txtPartB33ii;
        private TextBox _txtPartB33v;
        private TextBox _txtPartB33vi;
        private TextBox _txtPartB33iii;
        private TextBox _txtPartB33iv;
        private TextBox _txtPartB33i;
        private TextBox _txtPartB32;
        private TextBox _txtPartB31;

        internal virtual TextBox txtPartB38
        {
            get { return _txtPartB38; }
            set
            {
                if (_txtPartB38 != null)
                {
                    _txtPartB38.TextChanged -= txtPartB38_TextChanged;
                }
                _txtPartB38 = value;
                if (_txtPartB38 != null)
                {
                    _txtPartB38.TextChanged += txtPartB38_TextChanged;
                }
            }
        }

        internal virtual TextBox txtPartB37iv
        {
            get { return _txtPartB37iv; }
            set
            {
                if (_txtPartB37iv != null)
                {
                    _txtPartB37iv.TextChanged -= txtPartB37iv_TextChanged;
                }
                _txtPartB37iv = value;
                if (_txtPartB37iv != null)
                {
                    _txtPartB37iv.TextChanged += txtPartB37iv_TextChanged;
                }
            }
        }

        internal virtual Label Label843 { get; set; }
        internal virtual Label Label844 { get; set; }
        internal virtual Label Label845 { get; set; }
        internal virtual Label Label846 { get; set; }
        internal virtual Label Label847 { get; set; }
        internal virtual Label Label848 { get; set; }
        internal virtual Label Label849 { get; set; }
        internal virtual Label Label850 { get; set; }

        internal virtual TextBox txtPartB37iiia
        {
            get { return _txtPartB37iiia; }
            set
            {
                if (_txtPartB37iiia != null)
                {
                    _txtPartB37iiia.TextChanged -= txtPartB37iiib_TextChanged;
                }
                _txtPartB37iiia = value;
                if (_txtPartB37iiia != null)
                {
                    _txtPartB37iiia.TextChanged += txtPartB37iiib_TextChanged;
                }
            }
        }

        internal virtual TextBox txtPartB37i
        {
            get { return _txtPartB37i; }
            set
            {
                if (_txtPartB37i != null)
                {
                    _txtPartB37i.TextChanged -= txtPartB37iv_TextChanged;
                }
                _txtPartB37i = value;
                if (_txtPartB37i != null)
                {
                    _txtPartB37i.TextChanged += txtPartB37iv_TextChanged;
                }
            }
        }

        internal virtual TextBox txtPartB37iiib
        {
            get { return _txtPartB37iiib; }
            set
            {
                if (_txtPartB37iiib != null)
                {
                    _txtPartB37iiib.TextChanged -= txtPartB37iiib_TextChanged;
                }
                _txtPartB37iiib = value;
                if (_txtPartB37iiib != null)
                {
                    _txtPartB37iiib.TextChanged += txtPartB37iiib_TextChanged;
                }
            }
        }

        internal virtual TextBox txtPartB37iiic
        {
            get { return _txtPartB37iiic; }
            set
            {
                if (_txtPartB37iiic != null)
                {
                    _txtPartB37iiic.TextChanged -= txtCGC2_TextChanged;
                }
                _txtPartB37iiic = value;
                if (_txtPartB37iiic != null)
                {
                    _txtPartB37iiic.TextChanged += txtCGC2_TextChanged;
                }
            }
        }

        internal virtual TextBox txtPartB37ii
        {
            get { return _txtPartB37ii; }
            set
            {
                if (_txtPartB37ii != null)
                {
                    _txtPartB37ii.TextChanged -= txtPartB37iv_TextChanged;
                }
                _txtPartB37ii = value;
                if (_txtPartB37ii != null)
                {
                    _txtPartB37ii.TextChanged += txtPartB37iv_TextChanged;
                }
            }
        }

        internal virtual Label Label828 { get; set; }

        internal virtual TextBox txtPartB34v
        {
            get { return _txtPartB34v; }
            set
            {
                if (_txtPartB34v != null)
                {
                    _txtPartB34v.TextChanged -= txtPartB34v_TextChanged;
                }
                _txtPartB34v = value;
                if (_txtPartB34v != null)
                {
                    _txtPartB34v.TextChanged += txtPartB34v_TextChanged;
                }
            }
        }

        internal virtual TextBox txtPartB34iv
        {
            get { return _txtPartB34iv; }
            set
            {
                if (_txtPartB34iv != null)
                {
                    _txtPartB34iv.TextChanged -= txtPartB34v_TextChanged;
                }
                _txtPartB34iv = value;
                if (_txtPartB34iv != null)
                {
                    _txtPartB34iv.TextChanged += txtPartB34v_TextChanged;
                }
            }
        }

        internal virtual TextBox txtSumPartB36
        {
            get { return _txtSumPartB36; }
            set
            {
                if (_txtSumPartB36 != null)
                {
                    _txtSumPartB36.TextChanged -= txtPartB38_TextChanged;
                }
                _txtSumPartB36 = value;
                if (_txtSumPartB36 != null)
                {
                    _txtSumPartB36.TextChanged += txtPartB38_TextChanged;
                }
            }
        }

        internal virtual TextBox txttotalPartB34vi
        {
            get { return _txttotalPartB34vi; }
            set
            {
                if (_txttotalPartB34vi != null)
                {
                    _txttotalPartB34vi.TextChanged -= txtPartB35_TextChanged;
                }
                _txttotalPartB34vi = value;
                if (_txttotalPartB34vi != null)
                {
                    _txttotalPartB34vi.TextChanged += txtPartB35_TextChanged;
                }
            }
        }

        internal virtual TextBox txtPartB34iii
        {
            get { return _txtPartB34iii; }
            set
            {
                if (_txtPartB34iii != null)
                {
                    _txtPartB34iii.TextChanged -= txtPartB34v_TextChanged;
                }
                _txtPartB34iii = value;
                if (_txtPartB34iii != null)
                {
                    _txtPartB34iii.TextChanged += txtPartB34v_TextChanged;
                }
            }
        }

        internal virtual TextBox txtPartB35
        {
            get { return _txtPartB35; }
            set
            {
                if (_txtPartB35 != null)
                {
                    _txtPartB35.TextChanged -= txtPartB35_TextChanged;
                }
                _txtPartB35 = value;
                if (_txtPartB35 != null)
                {
                    _txtPartB35.TextChanged += txtPartB35_TextChanged;
                }
            }
        }

        internal virtual Label Label829 { get; set; }
        internal virtual Label Label830 { get; set; }
        internal virtual Label Label831 { get; set; }
        internal virtual Label Label832 { get; set; }
        internal virtual Label Label833 { get; set; }

        internal virtual TextBox txtPartB33vii
        {
            get { return _txtPartB33vii; }
            set
            {
                if (_txtPartB33vii != null)
                {
                    _txtPartB33vii.TextChanged -= txtPartB33ix_TextChanged;
                }
                _txtPartB33vii = value;
                if (_txtPartB33vii != null)
                {
                    _txtPartB33vii.TextChanged += txtPartB33ix_TextChanged;
                }
            }
        }

        internal virtual TextBox txtPartB34ii
        {
            get { return _txtPartB34ii; }
            set
            {
                if (_txtPartB34ii != null)
                {
                    _txtPartB34ii.TextChanged -= txtPartB34v_TextChanged;
                }
                _txtPartB34ii = value;
                if (_txtPartB34ii != null)
                {
                    _txtPartB34ii.TextChanged += txtPartB34v_TextChanged;
                }
            }
        }

        internal virtual TextBox txtPartB34i
        {
            get { return _txtPartB34i; }
            set
            {
                if (_txtPartB34i != null)
                {
                    _txtPartB34i.TextChanged -= txtPartB34v_TextChanged;
                }
                _txtPartB34i = value;
                if (_txtPartB34i != null)
                {
                    _txtPartB34i.TextChanged += txtPartB34v_TextChanged;
                }
            }
        }

        internal virtual TextBox txttotalPartB33x
        {
            get { return _txttotalPartB33x; }
            set
            {
                if (_txttotalPartB33x != null)
                {
                    _txttotalPartB33x.TextChanged -= txtPartB35_TextChanged;
                }
                _txttotalPartB33x = value;
                if (_txttotalPartB33x != null)
                {
                    _txttotalPartB33x.TextChanged += txtPartB35_TextChanged;
                }
            }
        }

        internal virtual TextBox txtPartB33ix
        {
            get { return _txtPartB33ix; }
            set
            {
                if (_txtPartB33ix != null)
                {
                    _txtPartB33ix.TextChanged -= txtPartB33ix_TextChanged;
                }
                _txtPartB33ix = value;
                if (_txtPartB33ix != null)
                {
                    _txtPartB33ix.TextChanged += txtPartB33ix_TextChanged;
                }
            }
        }

        internal virtual TextBox txtPartB33viii
        {
            get { return _txtPartB33viii; }
            set
            {
                if (_txtPartB33viii != null)
                {
                    _txtPartB33viii.TextChanged -= txtPartB33ix_TextChanged;
                }
                _txtPartB33viii = value;
                if (_txtPartB33viii != null)
                {
                    _txtPartB33viii.TextChanged += txtPartB33ix_TextChanged;
                }
            }
        }

        internal virtual Label Label822 { get; set; }
        internal virtual Label Label823 { get; set; }
        internal virtual Label Label824 { get; set; }
        internal virtual Label Label825 { get; set; }
        internal virtual Label Label826 { get; set; }
        internal virtual Label Label827 { get; set; }
        internal virtual Label Label820 { get; set; }
        internal virtual Label Label821 { get; set; }

        internal virtual TextBox txtPartB33ii
        {
            get { return _txtPartB33ii; }
            set
            {
                if (_txtPartB33ii != null)
                {
                    _txtPartB33ii.TextChanged -= txtPartB33ix_TextChanged;
                }
                _txtPartB33ii = value;
                if (_txtPartB33ii != null)
                {
                    _txtPartB33ii.TextChanged += txtPartB33ix_TextChanged;
                }
            }
        }

        internal virtual TextBox txtPartB33v
        {
            get { return _txtPartB33v; }
            set
            {
                if (_txtPartB33v != null)
                {
                    _txtPartB33v.TextChanged -= txtPartB33ix_TextChanged;
                }
                _txtPartB33v = value;
                if (_txtPartB33v != null)
                {
                    _txtPartB33v.TextChanged += txtPartB33ix_TextChanged;
                }
            }
        }

        internal virtual TextBox txtPartB33vi
        {
            get { return _txtPartB33vi; }
            set
            {
                if (_txtPartB33vi != null)
                {
                    _txtPartB33vi.TextChanged -= txtPartB33ix_TextChanged;
                }
                _txtPartB33vi = value;
                if (_txtPartB33vi != null)
                {
                    _txtPartB33vi.TextChanged += txtPartB33ix_TextChanged;
                }
            }
        }

        internal virtual TextBox txtPartB33iii
        {
            get { return _txtPartB33iii; }
            set
            {
                if (_txtPartB33iii != null)
                {
                    _txtPartB33iii.TextChanged -= txtPartB33ix_TextChanged;
                }
                _txtPartB33iii = value;
                if (_txtPartB33iii != null)
                {
                    _txtPartB33iii.TextChanged += txtPartB33ix_TextChanged;
                }
            }
        }

        internal virtual TextBox txtPartB33iv
        {
            get { return _txtPartB33iv; }
            set
            {
                if (_txtPartB33iv != null)
                {
                    _txtPartB33iv.TextChanged -= txtPartB33ix_TextChanged;
                }
                _txtPartB33iv = value;
                if (_txtPartB33iv != null)
                {
                    _txtPartB33iv.TextChanged += txtPartB33ix_TextChanged;
                }
            }
        }

        internal virtual Label Label814 { get; set; }
        internal virtual Label Label815 { get; set; }
        internal virtual Label Label816 { get; set; }
        internal virtual Label Label817 { get; set; }
        internal virtual Label Label818 { get; set; }
        internal virtual Label Label819 { get; set; }
        internal virtual Label Label594 { get; set; }

        internal virtual TextBox txtPartB33i
        {
            get { return _txtPartB33i; }
            set
            {
                if (_txtPartB33i != null)
                {
                    _txtPartB33i.TextChanged -= txtPartB33ix_TextChanged;
                }
                _txtPartB33i = value;
                if (_txtPartB33i != null)
                {
                    _txtPartB33i.TextChanged += txtPartB33ix_TextChanged;
                }
            }
        }

        internal virtual TextBox txtPartB32
        {
            get { return _txtPartB32; }
            set
            {
                if (_txtPartB32 != null)
                {
                    _txtPartB32.TextChanged -= txtPartB35_TextChanged;
                }
                _txtPartB32 = value;
                if (_txtPartB32 != null)
                {
                    _txtPartB32.TextChanged += txtPartB35_TextChanged;
                }
            }
        }

        internal virtual TextBox txtPartB31
        {
            get { return _txtPartB31; }
            set
            {
                if (_txtPartB31 != null)
                {
                    _txtPartB31.TextChanged -= txtPartB35_TextChanged;
                }
                _txtPartB31 = value;
                if (_txtPartB31 != null)
                {
                    _txtPartB31.TextChanged += txtPartB35_TextChanged;
                }
            }
        }

        internal virtual Label Label595 { get; set; }
    }
}
