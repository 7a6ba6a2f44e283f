using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Windows.Forms;
using FarPoint.Win.Spread;
namespace ElveTra
{
	public partial class frmITR3_24 : global::System.Windows.Forms.Form
	{

		internal virtual global::FarPoint.Win.Spread.FpSpread sprESOP
		{
			get
			{
				return _sprESOP;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EditorNotifyEventHandler value2 = this.sprESOP_ButtonClicked;
				ChangeEventHandler value3 = this.sprESOP_Change;
				if (this._sprESOP != null)
				{
					this._sprESOP.ButtonClicked -= value2;
					this._sprESOP.Change -= value3;
				}
				this._sprESOP = value;
				if (this._sprESOP != null)
				{
					this._sprESOP.ButtonClicked += value2;
					this._sprESOP.Change += value3;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtTotalVDACG
		{
			get
			{
				return _txtTotalVDACG;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = this.txtCGC2_TextChanged;
				if (this._txtTotalVDACG != null)
				{
					this._txtTotalVDACG.TextChanged -= value2;
				}
				this._txtTotalVDACG = value;
				if (this._txtTotalVDACG != null)
				{
					this._txtTotalVDACG.TextChanged += value2;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread sprVDA
		{
			get
			{
				return _sprVDA;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler value2 = this.sprVDA_Advance;
				ChangeEventHandler value3 = this.sprVDA_Change;
				MouseEventHandler value4 = this.sprVDA_MouseDown;
				if (this._sprVDA != null)
				{
					this._sprVDA.Advance -= value2;
					this._sprVDA.Change -= value3;
					this._sprVDA.MouseDown -= value4;
				}
				this._sprVDA = value;
				if (this._sprVDA != null)
				{
					this._sprVDA.Advance += value2;
					this._sprVDA.Change += value3;
					this._sprVDA.MouseDown += value4;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtCGC2
		{
			get
			{
				return _txtCGC2;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = this.txtCGC2_TextChanged;
				EventHandler value3 = this.txtTotalCG_TextChanged;
				if (this._txtCGC2 != null)
				{
					this._txtCGC2.TextChanged -= value2;
					this._txtCGC2.TextChanged -= value3;
				}
				this._txtCGC2 = value;
				if (this._txtCGC2 != null)
				{
					this._txtCGC2.TextChanged += value2;
					this._txtCGC2.TextChanged += value3;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtBTI4d
		{
			get
			{
				return _txtBTI4d;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = this.txtBTI4d_TextChanged;
				if (this._txtBTI4d != null)
				{
					this._txtBTI4d.TextChanged -= value2;
				}
				this._txtBTI4d = value;
				if (this._txtBTI4d != null)
				{
					this._txtBTI4d.TextChanged += value2;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtBTI4e
		{
			get
			{
				return _txtBTI4e;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = this.txtSalIncome_TextChanged;
				if (this._txtBTI4e != null)
				{
					this._txtBTI4e.TextChanged -= value2;
				}
				this._txtBTI4e = value;
				if (this._txtBTI4e != null)
				{
					this._txtBTI4e.TextChanged += value2;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread sprTCS
		{
			get
			{
				return _sprTCS;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				ChangeEventHandler value2 = this.sprTCS_Change;
				AdvanceEventHandler value3 = this.sprTCS_Advance;
				MouseEventHandler value4 = this.sprTCS_MouseDown;
				EventHandler value5 = this.sprTCS_Enter;
				EventHandler value6 = this.sprTCS_Leave;
				EditorNotifyEventHandler value7 = this.sprTCS_ComboCloseUp;
				if (this._sprTCS != null)
				{
					this._sprTCS.Change -= value2;
					this._sprTCS.Advance -= value3;
					this._sprTCS.MouseDown -= value4;
					this._sprTCS.Enter -= value5;
					this._sprTCS.Leave -= value6;
					this._sprTCS.ComboCloseUp -= value7;
				}
				this._sprTCS = value;
				if (this._sprTCS != null)
				{
					this._sprTCS.Change += value2;
					this._sprTCS.Advance += value3;
					this._sprTCS.MouseDown += value4;
					this._sprTCS.Enter += value5;
					this._sprTCS.Leave += value6;
					this._sprTCS.ComboCloseUp += value7;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread sprclauseiv7provisio139iType
		{
			get
			{
				return _sprclauseiv7provisio139iType;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				MouseEventHandler value2 = this.sprclauseiv7provisio139iType_MouseDown;
				AdvanceEventHandler value3 = this.sprclauseiv7provisio139iType_Advance;
				if (this._sprclauseiv7provisio139iType != null)
				{
					this._sprclauseiv7provisio139iType.MouseDown -= value2;
					this._sprclauseiv7provisio139iType.Advance -= value3;
				}
				this._sprclauseiv7provisio139iType = value;
				if (this._sprclauseiv7provisio139iType != null)
				{
					this._sprclauseiv7provisio139iType.MouseDown += value2;
					this._sprclauseiv7provisio139iType.Advance += value3;
				}
			}
		}
	}
}
