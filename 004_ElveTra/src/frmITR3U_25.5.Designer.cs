using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR3U_25 : System.Windows.Forms.Form
	{
		internal virtual System.Windows.Forms.ComboBox cboAccountant
		{
			get
			{
				return this._cboAccountant;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._cboAccountant = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label215
		{
			get
			{
				return this._Label215;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label215 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label214
		{
			get
			{
				return this._Label214;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label214 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label213
		{
			get
			{
				return this._Label213;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label213 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label212
		{
			get
			{
				return this._Label212;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label212 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label211
		{
			get
			{
				return this._Label211;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label211 = value;
			}
		}

		internal virtual System.Windows.Forms.MaskedTextBox mskDateofAuditReport1
		{
			get
			{
				return this._mskDateofAuditReport1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._mskDateofAuditReport1 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox mskAudFrmPAN
		{
			get
			{
				return this._mskAudFrmPAN;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._mskAudFrmPAN = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtAuditorNameProprietorshipFirm
		{
			get
			{
				return this._txtAuditorNameProprietorshipFirm;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtAuditorNameProprietorshipFirm = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtAuditorMembershipNo
		{
			get
			{
				return this._txtAuditorMembershipNo;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtAuditorMembershipNo = value;
			}
		}

		internal virtual System.Windows.Forms.ComboBox cboAuditSec
		{
			get
			{
				return this._cboAuditSec;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._cboAuditSec = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label216
		{
			get
			{
				return this._Label216;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label216 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprAuditSec
		{
			get
			{
				return this._sprAuditSec;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler value2 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprAuditSec_Advance);
				MouseEventHandler mouseEventHandler = new MouseEventHandler(this.sprAuditSec_MouseDown);
				FarPoint.Win.Spread.FpSpread fpSpread = this._sprAuditSec;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					((Control)fpSpread).MouseDown -= mouseEventHandler;
				}
				this._sprAuditSec = value;
				fpSpread = this._sprAuditSec;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					((Control)fpSpread).MouseDown += mouseEventHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprAuditSec_Sheet1
		{
			get
			{
				return this._sprAuditSec_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sprAuditSec_Sheet1 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprBusinessActivity
		{
			get
			{
				return this._sprBusinessActivity;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler value2 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprBusinessActivity_Advance);
				FarPoint.Win.Spread.SubEditorClosedEventHandler value3 = new FarPoint.Win.Spread.SubEditorClosedEventHandler(this.sprBusinessActivity_SubEditorClosed);
				FarPoint.Win.Spread.SubEditorOpeningEventHandler value4 = new FarPoint.Win.Spread.SubEditorOpeningEventHandler(this.sprBusinessActivity_SubEditorOpening);
				MouseEventHandler mouseEventHandler = new MouseEventHandler(this.sprBusinessActivity_MouseDown);
				FarPoint.Win.Spread.EditorNotifyEventHandler value5 = new FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprBusinessActivity_ComboCloseUp);
				FarPoint.Win.Spread.FpSpread fpSpread = this._sprBusinessActivity;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					fpSpread.SubEditorClosed -= value3;
					fpSpread.SubEditorOpening -= value4;
					((Control)fpSpread).MouseDown -= mouseEventHandler;
					fpSpread.ComboCloseUp -= value5;
				}
				this._sprBusinessActivity = value;
				fpSpread = this._sprBusinessActivity;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					fpSpread.SubEditorClosed += value3;
					fpSpread.SubEditorOpening += value4;
					((Control)fpSpread).MouseDown += mouseEventHandler;
					fpSpread.ComboCloseUp += value5;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprBusinessActivity_Sheet1
		{
			get
			{
				return this._sprBusinessActivity_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sprBusinessActivity_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label223
		{
			get
			{
				return this._Label223;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label223 = value;
			}
		}

		internal virtual System.Windows.Forms.TabPage TabPage24
		{
			get
			{
				return this._TabPage24;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._TabPage24 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprBalanceSheet
		{
			get
			{
				return this._sprBalanceSheet;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sprBalanceSheet = value;
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprBalanceSheet_Sheet1
		{
			get
			{
				return this._sprBalanceSheet_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sprBalanceSheet_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.Label lblBS
		{
			get
			{
				return this._lblBS;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._lblBS = value;
			}
		}

		internal virtual System.Windows.Forms.TabPage TabPage25
		{
			get
			{
				return this._TabPage25;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._TabPage25 = value;
			}
		}

		internal virtual System.Windows.Forms.Label lblPL
		{
			get
			{
				return this._lblPL;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._lblPL = value;
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprPLAccount_Sheet1
		{
			get
			{
				return this._sprPLAccount_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sprPLAccount_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.TabPage TabPage26
		{
			get
			{
				return this._TabPage26;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._TabPage26 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label237
		{
			get
			{
				return this._Label237;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label237 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprOI
		{
			get
			{
				return this._sprOI;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sprOI = value;
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprOI_Sheet1
		{
			get
			{
				return this._sprOI_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sprOI_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.TabPage TabPage27
		{
			get
			{
				return this._TabPage27;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._TabPage27 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label239
		{
			get
			{
				return this._Label239;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label239 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprGoodsTraded
		{
			get
			{
				return this._sprGoodsTraded;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler value2 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprGoodsTraded_Advance);
				MouseEventHandler mouseEventHandler = new MouseEventHandler(this.sprGoodsTraded_MouseDown);
				FarPoint.Win.Spread.FpSpread fpSpread = this._sprGoodsTraded;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					((Control)fpSpread).MouseDown -= mouseEventHandler;
				}
				this._sprGoodsTraded = value;
				fpSpread = this._sprGoodsTraded;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					((Control)fpSpread).MouseDown += mouseEventHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprGoodsTraded_Sheet1
		{
			get
			{
				return this._sprGoodsTraded_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sprGoodsTraded_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label241
		{
			get
			{
				return this._Label241;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label241 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label242
		{
			get
			{
				return this._Label242;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label242 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprRawmaterial
		{
			get
			{
				return this._sprRawmaterial;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler value2 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprRawmaterial_Advance);
				MouseEventHandler mouseEventHandler = new MouseEventHandler(this.sprRawmaterial_MouseDown);
				FarPoint.Win.Spread.FpSpread fpSpread = this._sprRawmaterial;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					((Control)fpSpread).MouseDown -= mouseEventHandler;
				}
				this._sprRawmaterial = value;
				fpSpread = this._sprRawmaterial;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					((Control)fpSpread).MouseDown += mouseEventHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprRawmaterial_Sheet1
		{
			get
			{
				return this._sprRawmaterial_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sprRawmaterial_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label243
		{
			get
			{
				return this._Label243;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label243 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprFinishedProduct
		{
			get
			{
				return this._sprFinishedProduct;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler value2 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprFinishedProduct_Advance);
				MouseEventHandler mouseEventHandler = new MouseEventHandler(this.sprFinishedProduct_MouseDown);
				FarPoint.Win.Spread.FpSpread fpSpread = this._sprFinishedProduct;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					((Control)fpSpread).MouseDown -= mouseEventHandler;
				}
				this._sprFinishedProduct = value;
				fpSpread = this._sprFinishedProduct;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					((Control)fpSpread).MouseDown += mouseEventHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprFinishedProduct_Sheet1
		{
			get
			{
				return this._sprFinishedProduct_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sprFinishedProduct_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label244
		{
			get
			{
				return this._Label244;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label244 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label61
		{
			get
			{
				return this._Label61;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label61 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label59
		{
			get
			{
				return this._Label59;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label59 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label60
		{
			get
			{
				return this._Label60;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label60 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label58
		{
			get
			{
				return this._Label58;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label58 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label57
		{
			get
			{
				return this._Label57;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label57 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label245
		{
			get
			{
				return this._Label245;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label245 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label247
		{
			get
			{
				return this._Label247;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label247 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label246
		{
			get
			{
				return this._Label246;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label246 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label248
		{
			get
			{
				return this._Label248;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label248 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtBPIncome
		{
			get
			{
				return this._txtBPIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtBPIncome = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label249
		{
			get
			{
				return this._Label249;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label249 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label251
		{
			get
			{
				return this._Label251;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label251 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label250
		{
			get
			{
				return this._Label250;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label250 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprValidation
		{
			get
			{
				return this._sprValidation;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.CellClickEventHandler value2 = new FarPoint.Win.Spread.CellClickEventHandler(this.sprValidation_CellClick);
				FarPoint.Win.Spread.FpSpread fpSpread = this._sprValidation;
				if (fpSpread != null)
				{
					fpSpread.CellClick -= value2;
				}
				this._sprValidation = value;
				fpSpread = this._sprValidation;
				if (fpSpread != null)
				{
					fpSpread.CellClick += value2;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprValidation_Sheet1
		{
			get
			{
				return this._sprValidation_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sprValidation_Sheet1 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprSch80IB
		{
			get
			{
				return this._sprSch80IB;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sprSch80IB = value;
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprSch80IB_Sheet1
		{
			get
			{
				return this._sprSch80IB_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sprSch80IB_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.TabPage TabPage28
		{
			get
			{
				return this._TabPage28;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._TabPage28 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label263
		{
			get
			{
				return this._Label263;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label263 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label264
		{
			get
			{
				return this._Label264;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label264 = value;
			}
		}

		internal virtual System.Windows.Forms.TabPage TabPage23
		{
			get
			{
				return this._TabPage23;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._TabPage23 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label265
		{
			get
			{
				return this._Label265;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label265 = value;
			}
		}
	}
}
