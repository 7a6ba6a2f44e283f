using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
    public partial class frmITR7_25 : System.Windows.Forms.Form
    {
        private System.Windows.Forms.TextBox _txtPartB37iiie;

        internal virtual System.Windows.Forms.TextBox txtPartB37iiie
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtPartB37iiie; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtPartB37iiie != null)
                {
                    _txtPartB37iiie.TextChanged -= txtPartB37iv_TextChanged;
                }

                _txtPartB37iiie = value;
                if (_txtPartB37iiie != null)
                {
                    _txtPartB37iiie.TextChanged += txtPartB37iv_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtT3LTCGDTAA;

        internal virtual System.Windows.Forms.TextBox txtT3LTCGDTAA
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtT3LTCGDTAA; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtT3LTCGDTAA != null)
                {
                    _txtT3LTCGDTAA.TextChanged -= txtT3LTCGDTAA_TextChanged;
                }

                _txtT3LTCGDTAA = value;
                if (_txtT3LTCGDTAA != null)
                {
                    _txtT3LTCGDTAA.TextChanged += txtT3LTCGDTAA_TextChanged;
                }
            }
        }

        private System.Windows.Forms.Label _Label836;

        internal virtual System.Windows.Forms.Label Label836
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label836; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label836 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtT3LTCG20Per;

        internal virtual System.Windows.Forms.TextBox txtT3LTCG20Per
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtT3LTCG20Per; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtT3LTCG20Per != null)
                {
                    _txtT3LTCG20Per.TextChanged -= txtT3LTCGDTAA_TextChanged;
                }

                _txtT3LTCG20Per = value;
                if (_txtT3LTCG20Per != null)
                {
                    _txtT3LTCG20Per.TextChanged += txtT3LTCGDTAA_TextChanged;
                }
            }
        }

        private System.Windows.Forms.Label _Label837;

        internal virtual System.Windows.Forms.Label Label837
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label837; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label837 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtT3LTCG10Per;

        internal virtual System.Windows.Forms.TextBox txtT3LTCG10Per
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtT3LTCG10Per; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtT3LTCG10Per != null)
                {
                    _txtT3LTCG10Per.TextChanged -= txtT3LTCGDTAA_TextChanged;
                }

                _txtT3LTCG10Per = value;
                if (_txtT3LTCG10Per != null)
                {
                    _txtT3LTCG10Per.TextChanged += txtT3LTCGDTAA_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtT3STCGDTAA;

        internal virtual System.Windows.Forms.TextBox txtT3STCGDTAA
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtT3STCGDTAA; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtT3STCGDTAA != null)
                {
                    _txtT3STCGDTAA.TextChanged -= txtT3STCG30Per_TextChanged;
                }

                _txtT3STCGDTAA = value;
                if (_txtT3STCGDTAA != null)
                {
                    _txtT3STCGDTAA.TextChanged += txtT3STCG30Per_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtT3STCGApp;

        internal virtual System.Windows.Forms.TextBox txtT3STCGApp
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtT3STCGApp; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtT3STCGApp != null)
                {
                    _txtT3STCGApp.TextChanged -= txtT3STCG30Per_TextChanged;
                }

                _txtT3STCGApp = value;
                if (_txtT3STCGApp != null)
                {
                    _txtT3STCGApp.TextChanged += txtT3STCG30Per_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtT3STCG30Per;

        internal virtual System.Windows.Forms.TextBox txtT3STCG30Per
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtT3STCG30Per; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtT3STCG30Per != null)
                {
                    _txtT3STCG30Per.TextChanged -= txtT3STCG30Per_TextChanged;
                }

                _txtT3STCG30Per = value;
                if (_txtT3STCG30Per != null)
                {
                    _txtT3STCG30Per.TextChanged += txtT3STCG30Per_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtT3STCG15Per;

        internal virtual System.Windows.Forms.TextBox txtT3STCG15Per
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtT3STCG15Per; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtT3STCG15Per != null)
                {
                    _txtT3STCG15Per.TextChanged -= txtT3STCG30Per_TextChanged;
                }

                _txtT3STCG15Per = value;
                if (_txtT3STCG15Per != null)
                {
                    _txtT3STCG15Per.TextChanged += txtT3STCG30Per_TextChanged;
                }
            }
        }

        private System.Windows.Forms.Label _Label838;

        internal virtual System.Windows.Forms.Label Label838
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label838; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label838 = value;
            }
        }

        private System.Windows.Forms.Label _Label839;

        internal virtual System.Windows.Forms.Label Label839
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label839; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label839 = value;
            }
        }

        private System.Windows.Forms.Label _Label840;

        internal virtual System.Windows.Forms.Label Label840
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label840; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label840 = value;
            }
        }

        private System.Windows.Forms.Label _Label841;

        internal virtual System.Windows.Forms.Label Label841
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label841; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label841 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtPartB39;

        internal virtual System.Windows.Forms.TextBox txtPartB39
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtPartB39; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtPartB39 != null)
                {
                    _txtPartB39.TextChanged -= txtPartB312_TextChanged;
                }

                _txtPartB39 = value;
                if (_txtPartB39 != null)
                {
                    _txtPartB39.TextChanged += txtPartB312_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtPartB37v;

        internal virtual System.Windows.Forms.TextBox txtPartB37v
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtPartB37v; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtPartB37v != null)
                {
                    _txtPartB37v.TextChanged -= txtPartB38_TextChanged;
                }

                _txtPartB37v = value;
                if (_txtPartB37v != null)
                {
                    _txtPartB37v.TextChanged += txtPartB38_TextChanged;
                }
            }
        }

        private System.Windows.Forms.Label _Label842;

        internal virtual System.Windows.Forms.Label Label842
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label842; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label842 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtPartB38;

        internal virtual System.Windows.Forms.TextBox txtPartB38
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtPartB38; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

        private System.Windows.Forms.TextBox _txtPartB37iv;

        internal virtual System.Windows.Forms.TextBox txtPartB37iv
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtPartB37iv; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

        private System.Windows.Forms.Label _Label843;

        internal virtual System.Windows.Forms.Label Label843
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label843; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label843 = value;
            }
        }

        private System.Windows.Forms.Label _Label844;

        internal virtual System.Windows.Forms.Label Label844
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label844; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label844 = value;
            }
        }

        private System.Windows.Forms.Label _Label845;

        internal virtual System.Windows.Forms.Label Label845
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label845; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label845 = value;
            }
        }

        private System.Windows.Forms.Label _Label846;

        internal virtual System.Windows.Forms.Label Label846
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label846; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label846 = value;
            }
        }

        private System.Windows.Forms.Label _Label847;

        internal virtual System.Windows.Forms.Label Label847
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label847; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label847 = value;
            }
        }

        private System.Windows.Forms.Label _Label848;

        internal virtual System.Windows.Forms.Label Label848
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label848; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label848 = value;
            }
        }

        private System.Windows.Forms.Label _Label849;

        internal virtual System.Windows.Forms.Label Label849
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label849; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label849 = value;
            }
        }

        private System.Windows.Forms.Label _Label850;

        internal virtual System.Windows.Forms.Label Label850
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label850; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label850 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtPartB37iiia;

        internal virtual System.Windows.Forms.TextBox txtPartB37iiia
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtPartB37iiia; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

        private System.Windows.Forms.TextBox _txtPartB37i;

        internal virtual System.Windows.Forms.TextBox txtPartB37i
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtPartB37i; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

        private System.Windows.Forms.TextBox _txtPartB37iiib;

        internal virtual System.Windows.Forms.TextBox txtPartB37iiib
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtPartB37iiib; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

        private System.Windows.Forms.TextBox _txtPartB37iiic;

        internal virtual System.Windows.Forms.TextBox txtPartB37iiic
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtPartB37iiic; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

        private System.Windows.Forms.TextBox _txtPartB37ii;

        internal virtual System.Windows.Forms.TextBox txtPartB37ii
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtPartB37ii; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

        private System.Windows.Forms.Label _Label828;

        internal virtual System.Windows.Forms.Label Label828
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label828; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label828 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtPartB34v;

        internal virtual System.Windows.Forms.TextBox txtPartB34v
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtPartB34v; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

        private System.Windows.Forms.TextBox _txtPartB34iv;

        internal virtual System.Windows.Forms.TextBox txtPartB34iv
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtPartB34iv; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

        private System.Windows.Forms.TextBox _txtSumPartB36;

        internal virtual System.Windows.Forms.TextBox txtSumPartB36
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtSumPartB36; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

        private System.Windows.Forms.TextBox _txttotalPartB34vi;

        internal virtual System.Windows.Forms.TextBox txttotalPartB34vi
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txttotalPartB34vi; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

        private System.Windows.Forms.TextBox _txtPartB34iii;

        internal virtual System.Windows.Forms.TextBox txtPartB34iii
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtPartB34iii; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

        private System.Windows.Forms.TextBox _txtPartB35;

        internal virtual System.Windows.Forms.TextBox txtPartB35
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtPartB35; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

        private System.Windows.Forms.Label _Label829;

        internal virtual System.Windows.Forms.Label Label829
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label829; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label829 = value;
            }
        }

        private System.Windows.Forms.Label _Label830;

        internal virtual System.Windows.Forms.Label Label830
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label830; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label830 = value;
            }
        }

        private System.Windows.Forms.Label _Label831;

        internal virtual System.Windows.Forms.Label Label831
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label831; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label831 = value;
            }
        }

        private System.Windows.Forms.Label _Label832;

        internal virtual System.Windows.Forms.Label Label832
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label832; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label832 = value;
            }
        }

        private System.Windows.Forms.Label _Label833;

        internal virtual System.Windows.Forms.Label Label833
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label833; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label833 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtPartB33vii;

        internal virtual System.Windows.Forms.TextBox txtPartB33vii
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtPartB33vii; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

        private System.Windows.Forms.TextBox _txtPartB34ii;

        internal virtual System.Windows.Forms.TextBox txtPartB34ii
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtPartB34ii; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

        private System.Windows.Forms.TextBox _txtPartB34i;

        internal virtual System.Windows.Forms.TextBox txtPartB34i
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtPartB34i; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

        private System.Windows.Forms.TextBox _txttotalPartB33x;

        internal virtual System.Windows.Forms.TextBox txttotalPartB33x
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txttotalPartB33x; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

        private System.Windows.Forms.TextBox _txtPartB33ix;

        internal virtual System.Windows.Forms.TextBox txtPartB33ix
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtPartB33ix; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

        private System.Windows.Forms.TextBox _txtPartB33viii;

        internal virtual System.Windows.Forms.TextBox txtPartB33viii
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtPartB33viii; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

        private System.Windows.Forms.Label _Label822;

        internal virtual System.Windows.Forms.Label Label822
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label822; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label822 = value;
            }
        }

        private System.Windows.Forms.Label _Label823;

        internal virtual System.Windows.Forms.Label Label823
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label823; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label823 = value;
            }
        }

        private System.Windows.Forms.Label _Label824;

        internal virtual System.Windows.Forms.Label Label824
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label824; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label824 = value;
            }
        }

        private System.Windows.Forms.Label _Label825;

        internal virtual System.Windows.Forms.Label Label825
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label825; }
            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label825 = value;
            }
        }
    }
}
