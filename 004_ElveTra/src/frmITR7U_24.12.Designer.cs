using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR7U_24 : global::System.Windows.Forms.Form
	{
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtPartB37iiie")]
		private global::System.Windows.Forms.TextBox _txtPartB37iiie;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtT3LTCGDTAA")]
		private global::System.Windows.Forms.TextBox _txtT3LTCGDTAA;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label836")]
		private global::System.Windows.Forms.Label _Label836;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtT3LTCG20Per")]
		private global::System.Windows.Forms.TextBox _txtT3LTCG20Per;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label837")]
		private global::System.Windows.Forms.Label _Label837;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtT3LTCG10Per")]
		private global::System.Windows.Forms.TextBox _txtT3LTCG10Per;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtT3STCGDTAA")]
		private global::System.Windows.Forms.TextBox _txtT3STCGDTAA;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtT3STCGApp")]
		private global::System.Windows.Forms.TextBox _txtT3STCGApp;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtT3STCG30Per")]
		private global::System.Windows.Forms.TextBox _txtT3STCG30Per;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtT3STCG15Per")]
		private global::System.Windows.Forms.TextBox _txtT3STCG15Per;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label838")]
		private global::System.Windows.Forms.Label _Label838;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label839")]
		private global::System.Windows.Forms.Label _Label839;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label840")]
		private global::System.Windows.Forms.Label _Label840;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label841")]
		private global::System.Windows.Forms.Label _Label841;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtPartB39")]
		private global::System.Windows.Forms.TextBox _txtPartB39;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtPartB37v")]
		private global::System.Windows.Forms.TextBox _txtPartB37v;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label842")]
		private global::System.Windows.Forms.Label _Label842;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtPartB38")]
		private global::System.Windows.Forms.TextBox _txtPartB38;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtPartB37iv")]
		private global::System.Windows.Forms.TextBox _txtPartB37iv;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label843")]
		private global::System.Windows.Forms.Label _Label843;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label844")]
		private global::System.Windows.Forms.Label _Label844;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label845")]
		private global::System.Windows.Forms.Label _Label845;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label846")]
		private global::System.Windows.Forms.Label _Label846;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label847")]
		private global::System.Windows.Forms.Label _Label847;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label848")]
		private global::System.Windows.Forms.Label _Label848;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label849")]
		private global::System.Windows.Forms.Label _Label849;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label850")]
		private global::System.Windows.Forms.Label _Label850;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtPartB37iiia")]
		private global::System.Windows.Forms.TextBox _txtPartB37iiia;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtPartB37i")]
		private global::System.Windows.Forms.TextBox _txtPartB37i;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtPartB37iiib")]
		private global::System.Windows.Forms.TextBox _txtPartB37iiib;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtPartB37iiic")]
		private global::System.Windows.Forms.TextBox _txtPartB37iiic;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtPartB37ii")]
		private global::System.Windows.Forms.TextBox _txtPartB37ii;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label828")]
		private global::System.Windows.Forms.Label _Label828;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtPartB34v")]
		private global::System.Windows.Forms.TextBox _txtPartB34v;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtPartB34iv")]
		private global::System.Windows.Forms.TextBox _txtPartB34iv;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtSumPartB36")]
		private global::System.Windows.Forms.TextBox _txtSumPartB36;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txttotalPartB34vi")]
		private global::System.Windows.Forms.TextBox _txttotalPartB34vi;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtPartB34iii")]
		private global::System.Windows.Forms.TextBox _txtPartB34iii;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtPartB35")]
		private global::System.Windows.Forms.TextBox _txtPartB35;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label829")]
		private global::System.Windows.Forms.Label _Label829;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label830")]
		private global::System.Windows.Forms.Label _Label830;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label831")]
		private global::System.Windows.Forms.Label _Label831;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label832")]
		private global::System.Windows.Forms.Label _Label832;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label833")]
		private global::System.Windows.Forms.Label _Label833;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtPartB33vii")]
		private global::System.Windows.Forms.TextBox _txtPartB33vii;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtPartB34ii")]
		private global::System.Windows.Forms.TextBox _txtPartB34ii;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtPartB34i")]
		private global::System.Windows.Forms.TextBox _txtPartB34i;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txttotalPartB33x")]
		private global::System.Windows.Forms.TextBox _txttotalPartB33x;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtPartB33ix")]
		private global::System.Windows.Forms.TextBox _txtPartB33ix;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtPartB33viii")]
		private global::System.Windows.Forms.TextBox _txtPartB33viii;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label822")]
		private global::System.Windows.Forms.Label _Label822;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label823")]
		private global::System.Windows.Forms.Label _Label823;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label824")]
		private global::System.Windows.Forms.Label _Label824;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label825")]
		private global::System.Windows.Forms.Label _Label825;

		internal virtual TextBox txtPartB37iiie
		{
			get
			{
				return _txtPartB37iiie;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler val = txtPartB37iv_TextChanged;
				TextBox val2 = _txtPartB37iiie;
				if (val2 != null)
				{
					val2.TextChanged -= val;
				}
				_txtPartB37iiie = value;
				val2 = _txtPartB37iiie;
				if (val2 != null)
				{
					val2.TextChanged += val;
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
				EventHandler val = txtT3LTCGDTAA_TextChanged;
				TextBox val2 = _txtT3LTCGDTAA;
				if (val2 != null)
				{
					val2.TextChanged -= val;
				}
				_txtT3LTCGDTAA = value;
				val2 = _txtT3LTCGDTAA;
				if (val2 != null)
				{
					val2.TextChanged += val;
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
				EventHandler val = txtT3LTCGDTAA_TextChanged;
				TextBox val2 = _txtT3LTCG20Per;
				if (val2 != null)
				{
					val2.TextChanged -= val;
				}
				_txtT3LTCG20Per = value;
				val2 = _txtT3LTCG20Per;
				if (val2 != null)
				{
					val2.TextChanged += val;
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
				EventHandler val = txtT3LTCGDTAA_TextChanged;
				TextBox val2 = _txtT3LTCG10Per;
				if (val2 != null)
				{
					val2.TextChanged -= val;
				}
				_txtT3LTCG10Per = value;
				val2 = _txtT3LTCG10Per;
				if (val2 != null)
				{
					val2.TextChanged += val;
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
				EventHandler val = txtT3STCG30Per_TextChanged;
				TextBox val2 = _txtT3STCGDTAA;
				if (val2 != null)
				{
					val2.TextChanged -= val;
				}
				_txtT3STCGDTAA = value;
				val2 = _txtT3STCGDTAA;
				if (val2 != null)
				{
					val2.TextChanged += val;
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
				EventHandler val = txtT3STCG30Per_TextChanged;
				TextBox val2 = _txtT3STCGApp;
				if (val2 != null)
				{
					val2.TextChanged -= val;
				}
				_txtT3STCGApp = value;
				val2 = _txtT3STCGApp;
				if (val2 != null)
				{
					val2.TextChanged += val;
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
				EventHandler val = txtT3STCG30Per_TextChanged;
				TextBox val2 = _txtT3STCG30Per;
				if (val2 != null)
				{
					val2.TextChanged -= val;
				}
				_txtT3STCG30Per = value;
				val2 = _txtT3STCG30Per;
				if (val2 != null)
				{
					val2.TextChanged += val;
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
				EventHandler val = txtT3STCG30Per_TextChanged;
				TextBox val2 = _txtT3STCG15Per;
				if (val2 != null)
				{
					val2.TextChanged -= val;
				}
				_txtT3STCG15Per = value;
				val2 = _txtT3STCG15Per;
				if (val2 != null)
				{
					val2.TextChanged += val;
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
				EventHandler val = txtPartB312_TextChanged;
				TextBox val2 = _txtPartB39;
				if (val2 != null)
				{
					val2.TextChanged -= val;
				}
				_txtPartB39 = value;
				val2 = _txtPartB39;
				if (val2 != null)
				{
					val2.TextChanged += val;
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
				EventHandler val = txtPartB38_TextChanged;
				TextBox val2 = _txtPartB37v;
				if (val2 != null)
				{
					val2.TextChanged -= val;
				}
				_txtPartB37v = value;
				val2 = _txtPartB37v;
				if (val2 != null)
				{
					val2.TextChanged += val;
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
				EventHandler val = txtPartB38_TextChanged;
				TextBox val2 = _txtPartB38;
				if (val2 != null)
				{
					val2.TextChanged -= val;
				}
				_txtPartB38 = value;
				val2 = _txtPartB38;
				if (val2 != null)
				{
					val2.TextChanged += val;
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
				EventHandler val = txtPartB37iv_TextChanged;
				TextBox val2 = _txtPartB37iv;
				if (val2 != null)
				{
					val2.TextChanged -= val;
				}
				_txtPartB37iv = value;
				val2 = _txtPartB37iv;
				if (val2 != null)
				{
					val2.TextChanged += val;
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
				EventHandler val = txtPartB37iiib_TextChanged;
				TextBox val2 = _txtPartB37iiia;
				if (val2 != null)
				{
					val2.TextChanged -= val;
				}
				_txtPartB37iiia = value;
				val2 = _txtPartB37iiia;
				if (val2 != null)
				{
					val2.TextChanged += val;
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
				EventHandler val = txtPartB37iv_TextChanged;
				TextBox val2 = _txtPartB37i;
				if (val2 != null)
				{
					val2.TextChanged -= val;
				}
				_txtPartB37i = value;
				val2 = _txtPartB37i;
				if (val2 != null)
				{
					val2.TextChanged += val;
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
				EventHandler val = txtPartB37iiib_TextChanged;
				TextBox val2 = _txtPartB37iiib;
				if (val2 != null)
				{
					val2.TextChanged -= val;
				}
				_txtPartB37iiib = value;
				val2 = _txtPartB37iiib;
				if (val2 != null)
				{
					val2.TextChanged += val;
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
				EventHandler val = txtCGC2_TextChanged;
				TextBox val2 = _txtPartB37iiic;
				if (val2 != null)
				{
					val2.TextChanged -= val;
				}
				_txtPartB37iiic = value;
				val2 = _txtPartB37iiic;
				if (val2 != null)
				{
					val2.TextChanged += val;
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
				EventHandler val = txtPartB37iv_TextChanged;
				TextBox val2 = _txtPartB37ii;
				if (val2 != null)
				{
					val2.TextChanged -= val;
				}
				_txtPartB37ii = value;
				val2 = _txtPartB37ii;
				if (val2 != null)
				{
					val2.TextChanged += val;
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
				EventHandler val = txtPartB34v_TextChanged;
				TextBox val2 = _txtPartB34v;
				if (val2 != null)
				{
					val2.TextChanged -= val;
				}
				_txtPartB34v = value;
				val2 = _txtPartB34v;
				if (val2 != null)
				{
					val2.TextChanged += val;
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
				EventHandler val = txtPartB34v_TextChanged;
				TextBox val2 = _txtPartB34iv;
				if (val2 != null)
				{
					val2.TextChanged -= val;
				}
				_txtPartB34iv = value;
				val2 = _txtPartB34iv;
				if (val2 != null)
				{
					val2.TextChanged += val;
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
				EventHandler val = txtPartB38_TextChanged;
				TextBox val2 = _txtSumPartB36;
				if (val2 != null)
				{
					val2.TextChanged -= val;
				}
				_txtSumPartB36 = value;
				val2 = _txtSumPartB36;
				if (val2 != null)
				{
					val2.TextChanged += val;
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
				EventHandler val = txtPartB35_TextChanged;
				TextBox val2 = _txttotalPartB34vi;
				if (val2 != null)
				{
					val2.TextChanged -= val;
				}
				_txttotalPartB34vi = value;
				val2 = _txttotalPartB34vi;
				if (val2 != null)
				{
					val2.TextChanged += val;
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
				EventHandler val = txtPartB34v_TextChanged;
				TextBox val2 = _txtPartB34iii;
				if (val2 != null)
				{
					val2.TextChanged -= val;
				}
				_txtPartB34iii = value;
				val2 = _txtPartB34iii;
				if (val2 != null)
				{
					val2.TextChanged += val;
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
				EventHandler val = txtPartB35_TextChanged;
				TextBox val2 = _txtPartB35;
				if (val2 != null)
				{
					val2.TextChanged -= val;
				}
				_txtPartB35 = value;
				val2 = _txtPartB35;
				if (val2 != null)
				{
					val2.TextChanged += val;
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
				EventHandler val = txtPartB33ix_TextChanged;
				TextBox val2 = _txtPartB33vii;
				if (val2 != null)
				{
					val2.TextChanged -= val;
				}
				_txtPartB33vii = value;
				val2 = _txtPartB33vii;
				if (val2 != null)
				{
					val2.TextChanged += val;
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
				EventHandler val = txtPartB34v_TextChanged;
				TextBox val2 = _txtPartB34ii;
				if (val2 != null)
				{
					val2.TextChanged -= val;
				}
				_txtPartB34ii = value;
				val2 = _txtPartB34ii;
				if (val2 != null)
				{
					val2.TextChanged += val;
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
				EventHandler val = txtPartB34v_TextChanged;
				TextBox val2 = _txtPartB34i;
				if (val2 != null)
				{
					val2.TextChanged -= val;
				}
				_txtPartB34i = value;
				val2 = _txtPartB34i;
				if (val2 != null)
				{
					val2.TextChanged += val;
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
				EventHandler val = txtPartB35_TextChanged;
				TextBox val2 = _txttotalPartB33x;
				if (val2 != null)
				{
					val2.TextChanged -= val;
				}
				_txttotalPartB33x = value;
				val2 = _txttotalPartB33x;
				if (val2 != null)
				{
					val2.TextChanged += val;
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
				EventHandler val = txtPartB33ix_TextChanged;
				TextBox val2 = _txtPartB33ix;
				if (val2 != null)
				{
					val2.TextChanged -= val;
				}
				_txtPartB33ix = value;
				val2 = _txtPartB33ix;
				if (val2 != null)
				{
					val2.TextChanged += val;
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
				EventHandler val = txtPartB33ix_TextChanged;
				TextBox val2 = _txtPartB33viii;
				if (val2 != null)
				{
					val2.TextChanged -= val;
				}
				_txtPartB33viii = value;
				val2 = _txtPartB33viii;
				if (val2 != null)
				{
					val2.TextChanged += val;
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
}
