using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra
{
	public partial class frmITR6U_25 : Form
	{
		internal virtual FpSpread sprSch10AA
		{
			get { return _sprSch10AA; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler val = new AdvanceEventHandler(sprSch10AA_Advance);
				ChangeEventHandler val2 = new ChangeEventHandler(sprSch10AA_Change);
				MouseEventHandler val3 = new MouseEventHandler(sprSch10AA_MouseDown);
				if (_sprSch10AA is not null)
				{
					_sprSch10AA.Advance -= val;
					_sprSch10AA.Change -= val2;
					_sprSch10AA.MouseDown -= val3;
				}
				_sprSch10AA = value;
				if (_sprSch10AA is not null)
				{
					_sprSch10AA.Advance += val;
					_sprSch10AA.Change += val2;
					_sprSch10AA.MouseDown += val3;
				}
			}
		}
		
		internal virtual SheetView sprSch10AA_Sheet1
		{
			get { return _sprSch10AA_Sheet1; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprSch10AA_Sheet1 = value;
			}
		}

		internal virtual FpSpread sprBfCfLosses
		{
			get { return _sprBfCfLosses; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				ChangeEventHandler val = new ChangeEventHandler(sprBfCfLosses_Change);
				if (_sprBfCfLosses is not null)
				{
					_sprBfCfLosses.Change -= val;
				}
				_sprBfCfLosses = value;
				if (_sprBfCfLosses is not null)
				{
					_sprBfCfLosses.Change += val;
				}
			}
		}
		
		internal virtual SheetView sprBfCfLosses_Sheet1
		{
			get { return _sprBfCfLosses_Sheet1; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprBfCfLosses_Sheet1 = value;
			}
		}

		internal virtual Label Label267
		{
			get { return _Label267; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label267 = value;
			}
		}
		internal virtual Label Label173
		{
			get { return _Label173; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label173 = value;
			}
		}
		internal virtual Label Label265
		{
			get { return _Label265; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label265 = value;
			}
		}

		internal virtual FpSpread sprSchUD
		{
			get { return _sprSchUD; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler val = new AdvanceEventHandler(sprSchUD_Advance);
				ChangeEventHandler val2 = new ChangeEventHandler(sprSchUD_Change);
				MouseEventHandler val3 = new MouseEventHandler(sprSchUD_MouseDown);
				if (_sprSchUD is not null)
				{
					_sprSchUD.Advance -= val;
					_sprSchUD.Change -= val2;
					_sprSchUD.MouseDown -= val3;
				}
				_sprSchUD = value;
				if (_sprSchUD is not null)
				{
					_sprSchUD.Advance += val;
					_sprSchUD.Change += val2;
					_sprSchUD.MouseDown += val3;
				}
			}
		}
		
		internal virtual SheetView sprSchUD_Sheet1
		{
			get { return _sprSchUD_Sheet1; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprSchUD_Sheet1 = value;
			}
		}

		internal virtual TabPage TabPage10
		{
			get { return _TabPage10; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage10 = value;
			}
		}
		internal virtual Label Label70
		{
			get { return _Label70; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label70 = value;
			}
		}

		internal virtual FpSpread spr80GA
		{
			get { return _spr80GA; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler val = new AdvanceEventHandler(spr80GA_Advance);
				ChangeEventHandler val2 = new ChangeEventHandler(spr80GA_Change);
				MouseEventHandler val3 = new MouseEventHandler(spr80GA_MouseDown);
				EventHandler val4 = new EventHandler(spr80GA_Leave);
				EventHandler val5 = new EventHandler(spr80GA_Enter);
				if (_spr80GA is not null)
				{
					_spr80GA.Advance -= val;
					_spr80GA.Change -= val2;
					_spr80GA.MouseDown -= val3;
					_spr80GA.Leave -= val4;
					_spr80GA.Enter -= val5;
				}
				_spr80GA = value;
				if (_spr80GA is not null)
				{
					_spr80GA.Advance += val;
					_spr80GA.Change += val2;
					_spr80GA.MouseDown += val3;
					_spr80GA.Leave += val4;
					_spr80GA.Enter += val5;
				}
			}
		}
		
		internal virtual SheetView spr80GA_Sheet1
		{
			get { return _spr80GA_Sheet1; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_spr80GA_Sheet1 = value;
			}
		}

		internal virtual Label Label181
		{
			get { return _Label181; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label181 = value;
			}
		}

		internal virtual FpSpread spr80GD
		{
			get { return _spr80GD; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler val = new AdvanceEventHandler(spr80GD_Advance);
				ChangeEventHandler val2 = new ChangeEventHandler(spr80GD_Change);
				MouseEventHandler val3 = new MouseEventHandler(spr80GD_MouseDown);
				EventHandler val4 = new EventHandler(spr80GD_Leave);
				EventHandler val5 = new EventHandler(spr80GD_Enter);
				if (_spr80GD is not null)
				{
					_spr80GD.Advance -= val;
					_spr80GD.Change -= val2;
					_spr80GD.MouseDown -= val3;
					_spr80GD.Leave -= val4;
					_spr80GD.Enter -= val5;
				}
				_spr80GD = value;
				if (_spr80GD is not null)
				{
					_spr80GD.Advance += val;
					_spr80GD.Change += val2;
					_spr80GD.MouseDown += val3;
					_spr80GD.Leave += val4;
					_spr80GD.Enter += val5;
				}
			}
		}
		
		internal virtual SheetView spr80GD_Sheet1
		{
			get { return _spr80GD_Sheet1; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_spr80GD_Sheet1 = value;
			}
		}

		internal virtual FpSpread spr80GC
		{
			get { return _spr80GC; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler val = new AdvanceEventHandler(spr80GC_Advance);
				ChangeEventHandler val2 = new ChangeEventHandler(spr80GC_Change);
				MouseEventHandler val3 = new MouseEventHandler(spr80GC_MouseDown);
				EventHandler val4 = new EventHandler(spr80GC_Leave);
				EventHandler val5 = new EventHandler(spr80GC_Enter);
				if (_spr80GC is not null)
				{
					_spr80GC.Advance -= val;
					_spr80GC.Change -= val2;
					_spr80GC.MouseDown -= val3;
					_spr80GC.Leave -= val4;
					_spr80GC.Enter -= val5;
				}
				_spr80GC = value;
				if (_spr80GC is not null)
				{
					_spr80GC.Advance += val;
					_spr80GC.Change += val2;
					_spr80GC.MouseDown += val3;
					_spr80GC.Leave += val4;
					_spr80GC.Enter += val5;
				}
			}
		}
		
		internal virtual SheetView spr80GC_Sheet1
		{
			get { return _spr80GC_Sheet1; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_spr80GC_Sheet1 = value;
			}
		}

		internal virtual Label Label185
		{
			get { return _Label185; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label185 = value;
			}
		}

		internal virtual FpSpread spr80GB
		{
			get { return _spr80GB; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler val = new AdvanceEventHandler(spr80GB_Advance);
				ChangeEventHandler val2 = new ChangeEventHandler(spr80GB_Change);
				MouseEventHandler val3 = new MouseEventHandler(spr80GB_MouseDown);
				EventHandler val4 = new EventHandler(spr80GB_Leave);
				EventHandler val5 = new EventHandler(spr80GB_Enter);
				if (_spr80GB is not null)
				{
					_spr80GB.Advance -= val;
					_spr80GB.Change -= val2;
					_spr80GB.MouseDown -= val3;
					_spr80GB.Leave -= val4;
					_spr80GB.Enter -= val5;
				}
				_spr80GB = value;
				if (_spr80GB is not null)
				{
					_spr80GB.Advance += val;
					_spr80GB.Change += val2;
					_spr80GB.MouseDown += val3;
					_spr80GB.Leave += val4;
					_spr80GB.Enter += val5;
				}
			}
		}
		
		internal virtual SheetView spr80GB_Sheet1
		{
			get { return _spr80GB_Sheet1; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_spr80GB_Sheet1 = value;
			}
		}

		internal virtual Label Label184
		{
			get { return _Label184; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label184 = value;
			}
		}
		internal virtual Label Label183
		{
			get { return _Label183; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label183 = value;
			}
		}
		internal virtual Label Label182
		{
			get { return _Label182; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label182 = value;
			}
		}
		internal virtual TabPage TabPage22
		{
			get { return _TabPage22; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage22 = value;
			}
		}
		internal virtual Label Label264
		{
			get { return _Label264; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label264 = value;
			}
		}
		
		internal virtual FpSpread sprSch80IA
		{
			get { return _sprSch80IA; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprSch80IA = value;
			}
		}
		
		internal virtual SheetView sprSch80IA_Sheet1
		{
			get { return _sprSch80IA_Sheet1; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprSch80IA_Sheet1 = value;
			}
		}

		internal virtual Label Label263
		{
			get { return _Label263; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label263 = value;
			}
		}
		
		internal virtual FpSpread sprSch80IB
		{
			get { return _sprSch80IB; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprSch80IB = value;
			}
		}
		
		internal virtual SheetView sprSch80IB_Sheet1
		{
			get { return _sprSch80IB_Sheet1; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprSch80IB_Sheet1 = value;
			}
		}

		internal virtual FpSpread spr80ICIE
		{
			get { return _spr80ICIE; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_spr80ICIE = value;
			}
		}
		
		internal virtual SheetView spr80ICIE_Sheet1
		{
			get { return _spr80ICIE_Sheet1; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_spr80ICIE_Sheet1 = value;
			}
		}

		internal virtual Label Label202
		{
			get { return _Label202; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label202 = value;
			}
		}
		internal virtual Label Label176
		{
			get { return _Label176; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label176 = value;
			}
		}
		internal virtual TabPage TabPage21
		{
			get { return _TabPage21; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage21 = value;
			}
		}
		internal virtual TabPage TabPage11
		{
			get { return _TabPage11; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage11 = value;
			}
		}
		internal virtual Label Label73
		{
			get { return _Label73; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label73 = value;
			}
		}
		internal virtual Label Label72
		{
			get { return _Label72; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label72 = value;
			}
		}
		internal virtual TabPage TabPage12
		{
			get { return _TabPage12; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage12 = value;
			}
		}
		internal virtual TextBox txtSellerTDS
		{
			get { return _txtSellerTDS; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler val = new EventHandler(txtSellerTDS_TextChanged);
				if (_txtSellerTDS is not null)
				{
					_txtSellerTDS.TextChanged -= val;
				}
				_txtSellerTDS = value;
				if (_txtSellerTDS is not null)
				{
					_txtSellerTDS.TextChanged += val;
				}
			}
		}
		internal virtual Label Label277
		{
			get { return _Label277; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label277 = value;
			}
		}

		internal virtual FpSpread sprTCS
		{
			get { return _sprTCS; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler val = new AdvanceEventHandler(sprTCS_Advance);
				ChangeEventHandler val2 = new ChangeEventHandler(sprTCS_Change);
				EventHandler val3 = new EventHandler(sprTCS_Leave);
				EventHandler val4 = new EventHandler(sprTCS_Enter);
				MouseEventHandler val5 = new MouseEventHandler(sprTCS_MouseDown);
				EditorNotifyEventHandler val6 = new EditorNotifyEventHandler(sprTCS_ComboCloseUp);
				if (_sprTCS is not null)
				{
					_sprTCS.Advance -= val;
					_sprTCS.Change -= val2;
					_sprTCS.Leave -= val3;
					_sprTCS.Enter -= val4;
					_sprTCS.MouseDown -= val5;
					_sprTCS.ComboCloseUp -= val6;
				}
				_sprTCS = value;
				if (_sprTCS is not null)
				{
					_sprTCS.Advance += val;
					_sprTCS.Change += val2;
					_sprTCS.Leave += val3;
					_sprTCS.Enter += val4;
					_sprTCS.MouseDown += val5;
					_sprTCS.ComboCloseUp += val6;
				}
			}
		}
		
		internal virtual SheetView sprTCS_Sheet1
		{
			get { return _sprTCS_Sheet1; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprTCS_Sheet1 = value;
			}
		}
		internal virtual TextBox txtTotalTCS
		{
			get { return _txtTotalTCS; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler val = new EventHandler(txtTotalTCS_TextChanged);
				if (_txtTotalTCS is not null)
				{
					_txtTotalTCS.TextChanged -= val;
				}
				_txtTotalTCS = value;
				if (_txtTotalTCS is not null)
				{
					_txtTotalTCS.TextChanged += val;
				}
			}
		}
		internal virtual Label Label172
		{
			get { return _Label172; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label172 = value;
			}
		}
		internal virtual Label Label171
		{
			get { return _Label171; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label171 = value;
			}
		}
		internal virtual TextBox txtTotalAdvanceTax
		{
			get { return _txtTotalAdvanceTax; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTotalAdvanceTax = value;
			}
		}
		internal virtual TextBox txtTDS16A
		{
			get { return _txtTDS16A; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler val = new EventHandler(txtTDS16A_TextChanged);
				if (_txtTDS16A is not null)
				{
					_txtTDS16A.TextChanged -= val;
				}
				_txtTDS16A = value;
				if (_txtTDS16A is not null)
				{
					_txtTDS16A.TextChanged += val;
				}
			}
		}
		internal virtual Label Label196
		{
			get { return _Label196; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label196 = value;
			}
		}
		internal virtual Label Label76
		{
			get { return _Label76; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label76 = value;
			}
		}
		internal virtual Label Label74
		{
			get { return _Label74; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label74 = value;
			}
		}
	}
}
