using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra;

public partial class frmITR7_24 : Form
{
    [AccessedThroughProperty("txtPartB37iiie")]
    private TextBox _txtPartB37iiie;

    [AccessedThroughProperty("txtT3LTCGDTAA")]
    private TextBox _txtT3LTCGDTAA;

    [AccessedThroughProperty("Label836")]
    private Label _Label836;

    [AccessedThroughProperty("txtT3LTCG20Per")]
    private TextBox _txtT3LTCG20Per;

    [AccessedThroughProperty("Label837")]
    private Label _Label837;

    [AccessedThroughProperty("txtT3LTCG10Per")]
    private TextBox _txtT3LTCG10Per;

    [AccessedThroughProperty("txtT3STCGDTAA")]
    private TextBox _txtT3STCGDTAA;

    [AccessedThroughProperty("txtT3STCGApp")]
    private TextBox _txtT3STCGApp;

    [AccessedThroughProperty("txtT3STCG30Per")]
    private TextBox _txtT3STCG30Per;

    [AccessedThroughProperty("txtT3STCG15Per")]
    private TextBox _txtT3STCG15Per;

    [AccessedThroughProperty("Label838")]
    private Label _Label838;

    [AccessedThroughProperty("Label839")]
    private Label _Label839;

    [AccessedThroughProperty("Label840")]
    private Label _Label840;

    [AccessedThroughProperty("Label841")]
    private Label _Label841;

    [AccessedThroughProperty("txtPartB39")]
    private TextBox _txtPartB39;

    [AccessedThroughProperty("txtPartB37v")]
    private TextBox _txtPartB37v;

    [AccessedThroughProperty("Label842")]
    private Label _Label842;

    [AccessedThroughProperty("txtPartB38")]
    private TextBox _txtPartB38;

    [AccessedThroughProperty("txtPartB37iv")]
    private TextBox _txtPartB37iv;

    [AccessedThroughProperty("Label843")]
    private Label _Label843;

    [AccessedThroughProperty("Label844")]
    private Label _Label844;

    [AccessedThroughProperty("Label845")]
    private Label _Label845;

    [AccessedThroughProperty("Label846")]
    private Label _Label846;

    [AccessedThroughProperty("Label847")]
    private Label _Label847;

    [AccessedThroughProperty("Label848")]
    private Label _Label848;

    [AccessedThroughProperty("Label849")]
    private Label _Label849;

    [AccessedThroughProperty("Label850")]
    private Label _Label850;

    [AccessedThroughProperty("txtPartB37iiia")]
    private TextBox _txtPartB37iiia;

    [AccessedThroughProperty("txtPartB37i")]
    private TextBox _txtPartB37i;

    [AccessedThroughProperty("txtPartB37iiib")]
    private TextBox _txtPartB37iiib;

    [AccessedThroughProperty("txtPartB37iiic")]
    private TextBox _txtPartB37iiic;

    [AccessedThroughProperty("txtPartB37ii")]
    private TextBox _txtPartB37ii;

    [AccessedThroughProperty("Label828")]
    private Label _Label828;

    [AccessedThroughProperty("txtPartB34v")]
    private TextBox _txtPartB34v;

    [AccessedThroughProperty("txtPartB34iv")]
    private TextBox _txtPartB34iv;

    [AccessedThroughProperty("txtSumPartB36")]
    private TextBox _txtSumPartB36;

    [AccessedThroughProperty("txttotalPartB34vi")]
    private TextBox _txttotalPartB34vi;

    [AccessedThroughProperty("txtPartB34iii")]
    private TextBox _txtPartB34iii;

    [AccessedThroughProperty("txtPartB35")]
    private TextBox _txtPartB35;

    [AccessedThroughProperty("Label829")]
    private Label _Label829;

    [AccessedThroughProperty("Label830")]
    private Label _Label830;

    [AccessedThroughProperty("Label831")]
    private Label _Label831;

    [AccessedThroughProperty("Label832")]
    private Label _Label832;

    [AccessedThroughProperty("Label833")]
    private Label _Label833;

    [AccessedThroughProperty("txtPartB33vii")]
    private TextBox _txtPartB33vii;

    [AccessedThroughProperty("txtPartB34ii")]
    private TextBox _txtPartB34ii;

    [AccessedThroughProperty("txtPartB34i")]
    private TextBox _txtPartB34i;

    [AccessedThroughProperty("txttotalPartB33x")]
    private TextBox _txttotalPartB33x;

    [AccessedThroughProperty("txtPartB33ix")]
    private TextBox _txtPartB33ix;

    [AccessedThroughProperty("txtPartB33viii")]
    private TextBox _txtPartB33viii;

    [AccessedThroughProperty("Label822")]
    private Label _Label822;

    [AccessedThroughProperty("Label823")]
    private Label _Label823;

    [AccessedThroughProperty("Label824")]
    private Label _Label824;

    [AccessedThroughProperty("Label825")]
    private Label _Label825;

    internal virtual TextBox txtPartB37iiie
    {
        get
        {
            return _txtPartB37iiie;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtPartB37iv_TextChanged;
            TextBox txtPartB37iiie = _txtPartB37iiie;
            if (txtPartB37iiie != null)
            {
                txtPartB37iiie.TextChanged -= value2;
            }

            _txtPartB37iiie = value;
            txtPartB37iiie = _txtPartB37iiie;
            if (txtPartB37iiie != null)
            {
                txtPartB37iiie.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtT3LTCGDTAA
    {
        get
        {
            return _txtT3LTCGDTAA;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtT3LTCGDTAA_TextChanged;
            TextBox t3ltcgdtaa = _txtT3LTCGDTAA;
            if (t3ltcgdtaa != null)
            {
                t3ltcgdtaa.TextChanged -= value2;
            }

            _txtT3LTCGDTAA = value;
            t3ltcgdtaa = _txtT3LTCGDTAA;
            if (t3ltcgdtaa != null)
            {
                t3ltcgdtaa.TextChanged += value2;
            }
        }
    }

    internal virtual Label Label836
    {
        get
        {
            return _Label836;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label836 = value;
        }
    }

    internal virtual TextBox txtT3LTCG20Per
    {
        get
        {
            return _txtT3LTCG20Per;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtT3LTCGDTAA_TextChanged;
            TextBox t3ltcG20Per = _txtT3LTCG20Per;
            if (t3ltcG20Per != null)
            {
                t3ltcG20Per.TextChanged -= value2;
            }

            _txtT3LTCG20Per = value;
            t3ltcG20Per = _txtT3LTCG20Per;
            if (t3ltcG20Per != null)
            {
                t3ltcG20Per.TextChanged += value2;
            }
        }
    }

    internal virtual Label Label837
    {
        get
        {
            return _Label837;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label837 = value;
        }
    }

    internal virtual TextBox txtT3LTCG10Per
    {
        get
        {
            return _txtT3LTCG10Per;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtT3LTCGDTAA_TextChanged;
            TextBox t3ltcG10Per = _txtT3LTCG10Per;
            if (t3ltcG10Per != null)
            {
                t3ltcG10Per.TextChanged -= value2;
            }

            _txtT3LTCG10Per = value;
            t3ltcG10Per = _txtT3LTCG10Per;
            if (t3ltcG10Per != null)
            {
                t3ltcG10Per.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtT3STCGDTAA
    {
        get
        {
            return _txtT3STCGDTAA;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtT3STCG30Per_TextChanged;
            TextBox t3stcgdtaa = _txtT3STCGDTAA;
            if (t3stcgdtaa != null)
            {
                t3stcgdtaa.TextChanged -= value2;
            }

            _txtT3STCGDTAA = value;
            t3stcgdtaa = _txtT3STCGDTAA;
            if (t3stcgdtaa != null)
            {
                t3stcgdtaa.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtT3STCGApp
    {
        get
        {
            return _txtT3STCGApp;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtT3STCG30Per_TextChanged;
            TextBox t3stcgApp = _txtT3STCGApp;
            if (t3stcgApp != null)
            {
                t3stcgApp.TextChanged -= value2;
            }

            _txtT3STCGApp = value;
            t3stcgApp = _txtT3STCGApp;
            if (t3stcgApp != null)
            {
                t3stcgApp.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtT3STCG30Per
    {
        get
        {
            return _txtT3STCG30Per;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtT3STCG30Per_TextChanged;
            TextBox txtT3STCG30Per = _txtT3STCG30Per;
            if (txtT3STCG30Per != null)
            {
                txtT3STCG30Per.TextChanged -= value2;
            }

            _txtT3STCG30Per = value;
            txtT3STCG30Per = _txtT3STCG30Per;
            if (txtT3STCG30Per != null)
            {
                txtT3STCG30Per.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtT3STCG15Per
    {
        get
        {
            return _txtT3STCG15Per;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtT3STCG30Per_TextChanged;
            TextBox t3stcG15Per = _txtT3STCG15Per;
            if (t3stcG15Per != null)
            {
                t3stcG15Per.TextChanged -= value2;
            }

            _txtT3STCG15Per = value;
            t3stcG15Per = _txtT3STCG15Per;
            if (t3stcG15Per != null)
            {
                t3stcG15Per.TextChanged += value2;
            }
        }
    }

    internal virtual Label Label838
    {
        get
        {
            return _Label838;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label838 = value;
        }
    }

    internal virtual Label Label839
    {
        get
        {
            return _Label839;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label839 = value;
        }
    }

    internal virtual Label Label840
    {
        get
        {
            return _Label840;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label840 = value;
        }
    }

    internal virtual Label Label841
    {
        get
        {
            return _Label841;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label841 = value;
        }
    }

    internal virtual TextBox txtPartB39
    {
        get
        {
            return _txtPartB39;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtPartB312_TextChanged;
            TextBox txtPartB = _txtPartB39;
            if (txtPartB != null)
            {
                txtPartB.TextChanged -= value2;
            }

            _txtPartB39 = value;
            txtPartB = _txtPartB39;
            if (txtPartB != null)
            {
                txtPartB.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtPartB37v
    {
        get
        {
            return _txtPartB37v;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtPartB38_TextChanged;
            TextBox txtPartB = _txtPartB37v;
            if (txtPartB != null)
            {
                txtPartB.TextChanged -= value2;
            }

            _txtPartB37v = value;
            txtPartB = _txtPartB37v;
            if (txtPartB != null)
            {
                txtPartB.TextChanged += value2;
            }
        }
    }

    internal virtual Label Label842
    {
        get
        {
            return _Label842;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label842 = value;
        }
    }

    internal virtual TextBox txtPartB38
    {
        get
        {
            return _txtPartB38;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtPartB38_TextChanged;
            TextBox txtPartB = _txtPartB38;
            if (txtPartB != null)
            {
                txtPartB.TextChanged -= value2;
            }

            _txtPartB38 = value;
            txtPartB = _txtPartB38;
            if (txtPartB != null)
            {
                txtPartB.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtPartB37iv
    {
        get
        {
            return _txtPartB37iv;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtPartB37iv_TextChanged;
            TextBox txtPartB = _txtPartB37iv;
            if (txtPartB != null)
            {
                txtPartB.TextChanged -= value2;
            }

            _txtPartB37iv = value;
            txtPartB = _txtPartB37iv;
            if (txtPartB != null)
            {
                txtPartB.TextChanged += value2;
            }
        }
    }

    internal virtual Label Label843
    {
        get
        {
            return _Label843;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label843 = value;
        }
    }

    internal virtual Label Label844
    {
        get
        {
            return _Label844;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label844 = value;
        }
    }

    internal virtual Label Label845
    {
        get
        {
            return _Label845;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label845 = value;
        }
    }

    internal virtual Label Label846
    {
        get
        {
            return _Label846;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label846 = value;
        }
    }

    internal virtual Label Label847
    {
        get
        {
            return _Label847;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label847 = value;
        }
    }

    internal virtual Label Label848
    {
        get
        {
            return _Label848;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label848 = value;
        }
    }

    internal virtual Label Label849
    {
        get
        {
            return _Label849;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label849 = value;
        }
    }

    internal virtual Label Label850
    {
        get
        {
            return _Label850;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label850 = value;
        }
    }

    internal virtual TextBox txtPartB37iiia
    {
        get
        {
            return _txtPartB37iiia;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtPartB37iiib_TextChanged;
            TextBox txtPartB37iiia = _txtPartB37iiia;
            if (txtPartB37iiia != null)
            {
                txtPartB37iiia.TextChanged -= value2;
            }

            _txtPartB37iiia = value;
            txtPartB37iiia = _txtPartB37iiia;
            if (txtPartB37iiia != null)
            {
                txtPartB37iiia.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtPartB37i
    {
        get
        {
            return _txtPartB37i;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtPartB37iv_TextChanged;
            TextBox txtPartB37i = _txtPartB37i;
            if (txtPartB37i != null)
            {
                txtPartB37i.TextChanged -= value2;
            }

            _txtPartB37i = value;
            txtPartB37i = _txtPartB37i;
            if (txtPartB37i != null)
            {
                txtPartB37i.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtPartB37iiib
    {
        get
        {
            return _txtPartB37iiib;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtPartB37iiib_TextChanged;
            TextBox txtPartB37iiib = _txtPartB37iiib;
            if (txtPartB37iiib != null)
            {
                txtPartB37iiib.TextChanged -= value2;
            }

            _txtPartB37iiib = value;
            txtPartB37iiib = _txtPartB37iiib;
            if (txtPartB37iiib != null)
            {
                txtPartB37iiib.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtPartB37iiic
    {
        get
        {
            return _txtPartB37iiic;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtCGC2_TextChanged;
            TextBox txtPartB37iiic = _txtPartB37iiic;
            if (txtPartB37iiic != null)
            {
                txtPartB37iiic.TextChanged -= value2;
            }

            _txtPartB37iiic = value;
            txtPartB37iiic = _txtPartB37iiic;
            if (txtPartB37iiic != null)
            {
                txtPartB37iiic.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtPartB37ii
    {
        get
        {
            return _txtPartB37ii;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtPartB37iv_TextChanged;
            TextBox txtPartB37ii = _txtPartB37ii;
            if (txtPartB37ii != null)
            {
                txtPartB37ii.TextChanged -= value2;
            }

            _txtPartB37ii = value;
            txtPartB37ii = _txtPartB37ii;
            if (txtPartB37ii != null)
            {
                txtPartB37ii.TextChanged += value2;
            }
        }
    }

    internal virtual Label Label828
    {
        get
        {
            return _Label828;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label828 = value;
        }
    }

    internal virtual TextBox txtPartB34v
    {
        get
        {
            return _txtPartB34v;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtPartB34v_TextChanged;
            TextBox txtPartB = _txtPartB34v;
            if (txtPartB != null)
            {
                txtPartB.TextChanged -= value2;
            }

            _txtPartB34v = value;
            txtPartB = _txtPartB34v;
            if (txtPartB != null)
            {
                txtPartB.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtPartB34iv
    {
        get
        {
            return _txtPartB34iv;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtPartB34v_TextChanged;
            TextBox txtPartB = _txtPartB34iv;
            if (txtPartB != null)
            {
                txtPartB.TextChanged -= value2;
            }

            _txtPartB34iv = value;
            txtPartB = _txtPartB34iv;
            if (txtPartB != null)
            {
                txtPartB.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtSumPartB36
    {
        get
        {
            return _txtSumPartB36;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtPartB38_TextChanged;
            TextBox txtPartB = _txtSumPartB36;
            if (txtPartB != null)
            {
                txtPartB.TextChanged -= value2;
            }

            _txtSumPartB36 = value;
            txtPartB = _txtSumPartB36;
            if (txtPartB != null)
            {
                txtPartB.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txttotalPartB34vi
    {
        get
        {
            return _txttotalPartB34vi;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtPartB35_TextChanged;
            TextBox txttotalPartB34vi = _txttotalPartB34vi;
            if (txttotalPartB34vi != null)
            {
                txttotalPartB34vi.TextChanged -= value2;
            }

            _txttotalPartB34vi = value;
            txttotalPartB34vi = _txttotalPartB34vi;
            if (txttotalPartB34vi != null)
            {
                txttotalPartB34vi.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtPartB34iii
    {
        get
        {
            return _txtPartB34iii;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtPartB34v_TextChanged;
            TextBox txtPartB = _txtPartB34iii;
            if (txtPartB != null)
            {
                txtPartB.TextChanged -= value2;
            }

            _txtPartB34iii = value;
            txtPartB = _txtPartB34iii;
            if (txtPartB != null)
            {
                txtPartB.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtPartB35
    {
        get
        {
            return _txtPartB35;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtPartB35_TextChanged;
            TextBox txtPartB = _txtPartB35;
            if (txtPartB != null)
            {
                txtPartB.TextChanged -= value2;
            }

            _txtPartB35 = value;
            txtPartB = _txtPartB35;
            if (txtPartB != null)
            {
                txtPartB.TextChanged += value2;
            }
        }
    }

    internal virtual Label Label829
    {
        get
        {
            return _Label829;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label829 = value;
        }
    }

    internal virtual Label Label830
    {
        get
        {
            return _Label830;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label830 = value;
        }
    }

    internal virtual Label Label831
    {
        get
        {
            return _Label831;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label831 = value;
        }
    }

    internal virtual Label Label832
    {
        get
        {
            return _Label832;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label832 = value;
        }
    }

    internal virtual Label Label833
    {
        get
        {
            return _Label833;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label833 = value;
        }
    }

    internal virtual TextBox txtPartB33vii
    {
        get
        {
            return _txtPartB33vii;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtPartB33ix_TextChanged;
            TextBox txtPartB = _txtPartB33vii;
            if (txtPartB != null)
            {
                txtPartB.TextChanged -= value2;
            }

            _txtPartB33vii = value;
            txtPartB = _txtPartB33vii;
            if (txtPartB != null)
            {
                txtPartB.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtPartB34ii
    {
        get
        {
            return _txtPartB34ii;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtPartB34v_TextChanged;
            TextBox txtPartB = _txtPartB34ii;
            if (txtPartB != null)
            {
                txtPartB.TextChanged -= value2;
            }

            _txtPartB34ii = value;
            txtPartB = _txtPartB34ii;
            if (txtPartB != null)
            {
                txtPartB.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtPartB34i
    {
        get
        {
            return _txtPartB34i;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtPartB34v_TextChanged;
            TextBox txtPartB = _txtPartB34i;
            if (txtPartB != null)
            {
                txtPartB.TextChanged -= value2;
            }

            _txtPartB34i = value;
            txtPartB = _txtPartB34i;
            if (txtPartB != null)
            {
                txtPartB.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txttotalPartB33x
    {
        get
        {
            return _txttotalPartB33x;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtPartB35_TextChanged;
            TextBox txttotalPartB33x = _txttotalPartB33x;
            if (txttotalPartB33x != null)
            {
                txttotalPartB33x.TextChanged -= value2;
            }

            _txttotalPartB33x = value;
            txttotalPartB33x = _txttotalPartB33x;
            if (txttotalPartB33x != null)
            {
                txttotalPartB33x.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtPartB33ix
    {
        get
        {
            return _txtPartB33ix;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtPartB33ix_TextChanged;
            TextBox txtPartB33ix = _txtPartB33ix;
            if (txtPartB33ix != null)
            {
                txtPartB33ix.TextChanged -= value2;
            }

            _txtPartB33ix = value;
            txtPartB33ix = _txtPartB33ix;
            if (txtPartB33ix != null)
            {
                txtPartB33ix.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtPartB33viii
    {
        get
        {
            return _txtPartB33viii;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtPartB33ix_TextChanged;
            TextBox txtPartB = _txtPartB33viii;
            if (txtPartB != null)
            {
                txtPartB.TextChanged -= value2;
            }

            _txtPartB33viii = value;
            txtPartB = _txtPartB33viii;
            if (txtPartB != null)
            {
                txtPartB.TextChanged += value2;
            }
        }
    }

    internal virtual Label Label822
    {
        get
        {
            return _Label822;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label822 = value;
        }
    }

    internal virtual Label Label823
    {
        get
        {
            return _Label823;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label823 = value;
        }
    }

    internal virtual Label Label824
    {
        get
        {
            return _Label824;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label824 = value;
        }
    }

    internal virtual Label Label825
    {
        get
        {
            return _Label825;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label825 = value;
        }
    }
}
