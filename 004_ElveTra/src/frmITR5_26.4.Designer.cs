using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using System;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using ElveTra;
namespace ElveTra
{
	public partial class frmITR5_26 : System.Windows.Forms.Form
	{
	   private System.Windows.Forms.TextBox _txtArrearRent25B;

		internal virtual System.Windows.Forms.TextBox txtArrearRent25B
		{
			get
			{
				return _txtArrearRent25B;
			}
			set
			{
				EventHandler eventHandler = txtArrearRent25B_TextChanged;
				var withBlock = _txtArrearRent25B;
				if (withBlock != null)
				{
					withBlock.TextChanged -= eventHandler;
				}

				_txtArrearRent25B = value;
				withBlock = _txtArrearRent25B;
				if (withBlock != null)
				{
					withBlock.TextChanged += eventHandler;
				}
			}
		}

	   private System.Windows.Forms.TextBox _txtHPTotal;

		internal virtual System.Windows.Forms.TextBox txtHPTotal
		{
			get
			{
				return _txtHPTotal;
			}
		    set
			{
				EventHandler eventHandler = txtHPTotal_TextChanged;
				var withBlock = _txtHPTotal;
				if (withBlock != null)
				{
					withBlock.TextChanged -= eventHandler;
				}

				_txtHPTotal = value;
				withBlock = _txtHPTotal;
				if (withBlock != null)
				{
					withBlock.TextChanged += eventHandler;
				}
			}
		}

		private System.Windows.Forms.Label _Label179;

		internal virtual System.Windows.Forms.Label Label179
		{
			get
			{
				return _Label179;
			}
		    set
			{
                _Label179 = value;
			}
		}

		private System.Windows.Forms.Label _Label167;

		internal virtual System.Windows.Forms.Label Label167
		{
			get
			{
				return _Label167;
			}
		    set
			{
                _Label167 = value;
			}
		}

		private System.Windows.Forms.Label _Label168;

		internal virtual System.Windows.Forms.Label Label168
		{
			get
			{
				return _Label168;
			}
		    set
			{
                _Label168 = value;
			}
		}

	   private System.Windows.Forms.TextBox _txtTotalLTCG;

		internal virtual System.Windows.Forms.TextBox txtTotalLTCG
		{
			get
			{
				return _txtTotalLTCG;
			}
		    set
			{
				EventHandler eventHandler = txtTotalLTCG_TextChanged;
				var withBlock = _txtTotalLTCG;
				if (withBlock != null)
				{
					withBlock.TextChanged -= eventHandler;
				}

				_txtTotalLTCG = value;
				withBlock = _txtTotalLTCG;
				if (withBlock != null)
				{
					withBlock.TextChanged += eventHandler;
				}
			}
		}

		private System.Windows.Forms.Label _Label77;

		internal virtual System.Windows.Forms.Label Label77
		{
			get
			{
				return _Label77;
			}
		    set
			{
                _Label77 = value;
			}
		}

		private System.Windows.Forms.Label _Label66;

		internal virtual System.Windows.Forms.Label Label66
		{
			get
			{
				return _Label66;
			}
		    set
			{
                _Label66 = value;
			}
		}

		private System.Windows.Forms.TextBox _txtISchEITotal;

		internal virtual System.Windows.Forms.TextBox txtISchEITotal
		{
			get
			{
				return _txtISchEITotal;
			}
			set
			{
				_txtISchEITotal = value;
			}
		}

	   private System.Windows.Forms.TextBox _txtOtherExemptIncome;

		internal virtual System.Windows.Forms.TextBox txtOtherExemptIncome
		{
			get
			{
				return _txtOtherExemptIncome;
			}
			set
			{
				EventHandler eventHandler = txtGrossAgri_TextChanged;
				var withBlock = _txtOtherExemptIncome;
				if (withBlock != null)
				{
					withBlock.TextChanged -= eventHandler;
				}

				_txtOtherExemptIncome = value;
				withBlock = _txtOtherExemptIncome;
				if (withBlock != null)
				{
					withBlock.TextChanged += eventHandler;
				}
			}
		}

	   private System.Windows.Forms.TextBox _txtGrossAgri;

		internal virtual System.Windows.Forms.TextBox txtGrossAgri
		{
			get
			{
				return _txtGrossAgri;
			}
		    set
			{
				EventHandler eventHandler = txtGrossAgri_TextChanged;
				EventHandler eventHandler1 = txtGrossAgri_TextChanged;
				EventHandler eventHandler2 = txtExpenditureIncome_TextChanged;
				var withBlock = _txtGrossAgri;
				if (withBlock != null)
				{
					withBlock.TextChanged -= eventHandler;
					withBlock.TextChanged -= eventHandler1;
					withBlock.TextChanged -= eventHandler2;
				}

				_txtGrossAgri = value;
				withBlock = _txtGrossAgri;
				if (withBlock != null)
				{
					withBlock.TextChanged += eventHandler;
					withBlock.TextChanged += eventHandler1;
					withBlock.TextChanged += eventHandler2;
				}
			}
		}

	   private System.Windows.Forms.TextBox _txtInterestExmptIncome;

		internal virtual System.Windows.Forms.TextBox txtInterestExmptIncome
		{
			get
			{
				return _txtInterestExmptIncome;
			}
			set
			{
				EventHandler eventHandler = txtGrossAgri_TextChanged;
				var withBlock = _txtInterestExmptIncome;
				if (withBlock != null)
				{
					withBlock.TextChanged -= eventHandler;
				}

				_txtInterestExmptIncome = value;
				withBlock = _txtInterestExmptIncome;
				if (withBlock != null)
				{
					withBlock.TextChanged += eventHandler;
				}
			}
		}

		private System.Windows.Forms.Label _Label75;

		internal virtual System.Windows.Forms.Label Label75
		{
			get
			{
				return _Label75;
			}
		    set
			{
                _Label75 = value;
			}
		}

	   private System.Windows.Forms.TextBox _txtTotalTDS2;

		internal virtual System.Windows.Forms.TextBox txtTotalTDS2
		{
			get
			{
				return _txtTotalTDS2;
			}
			set
			{
				EventHandler eventHandler = txtTotalTDS3_TextChanged;
				var withBlock = _txtTotalTDS2;
				if (withBlock != null)
				{
					withBlock.TextChanged -= eventHandler;
				}

				_txtTotalTDS2 = value;
				withBlock = _txtTotalTDS2;
				if (withBlock != null)
				{
					withBlock.TextChanged += eventHandler;
				}
			}
		}

	   private System.Windows.Forms.TextBox _txtTotalTDS3;

		internal virtual System.Windows.Forms.TextBox txtTotalTDS3
		{
			get
			{
				return _txtTotalTDS3;
			}
			set
			{
				EventHandler eventHandler = txtTotalTDS3_TextChanged;
				var withBlock = _txtTotalTDS3;
				if (withBlock != null)
				{
					withBlock.TextChanged -= eventHandler;
				}

				_txtTotalTDS3 = value;
				withBlock = _txtTotalTDS3;
				if (withBlock != null)
				{
					withBlock.TextChanged += eventHandler;
				}
			}
		}

		private System.Windows.Forms.Label _Label163;

		internal virtual System.Windows.Forms.Label Label163
		{
			get
			{
				return _Label163;
			}
		    set
			{
                _Label163 = value;
			}
		}

	   private System.Windows.Forms.TextBox _txtOSLoss;

		internal virtual System.Windows.Forms.TextBox txtOSLoss
		{
			get
			{
				return _txtOSLoss;
			}
			set
			{
				EventHandler eventHandler = txtOSLoss_TextChanged;
				var withBlock = _txtOSLoss;
				if (withBlock != null)
				{
					withBlock.TextChanged -= eventHandler;
				}

				_txtOSLoss = value;
				withBlock = _txtOSLoss;
				if (withBlock != null)
				{
					withBlock.TextChanged += eventHandler;
				}
			}
		}

	   private System.Windows.Forms.TextBox _txtBPLoss;

		internal virtual System.Windows.Forms.TextBox txtBPLoss
		{
			get
			{
				return _txtBPLoss;
			}
			set
			{
				EventHandler eventHandler = txtBPLoss_TextChanged;
				var withBlock = _txtBPLoss;
				if (withBlock != null)
				{
					withBlock.TextChanged -= eventHandler;
				}

				_txtBPLoss = value;
				withBlock = _txtBPLoss;
				if (withBlock != null)
				{
					withBlock.TextChanged += eventHandler;
				}
			}
		}

	   private System.Windows.Forms.TextBox _txtHPLoss;

		internal virtual System.Windows.Forms.TextBox txtHPLoss
		{
			get
			{
				return _txtHPLoss;
			}
			set
			{
				EventHandler eventHandler = txtHPLoss_TextChanged;
				var withBlock = _txtHPLoss;
				if (withBlock != null)
				{
					withBlock.TextChanged -= eventHandler;
				}

				_txtHPLoss = value;
				withBlock = _txtHPLoss;
				if (withBlock != null)
				{
					withBlock.TextChanged += eventHandler;
				}
			}
		}

		private System.Windows.Forms.Label _Label171;

		internal virtual System.Windows.Forms.Label Label171
		{
			get
			{
				return _Label171;
			}
		    set
			{
                _Label171 = value;
			}
		}
		private FarPoint.Win.Spread.FpSpread _sprPLAccount;

		internal virtual FarPoint.Win.Spread.FpSpread sprPLAccount
		{
			get
			{
				return _sprPLAccount;
			}
		    set
			{
				ChangeEventHandler changeEventHandler = sprPLAccount_Change;
				EditorNotifyEventHandler editorNotifyEventHandler = sprPLAccount_ButtonClicked;
				var withBlock = _sprPLAccount;
				if (withBlock != null)
				{
					withBlock.Change -= changeEventHandler;
					withBlock.ButtonClicked -= editorNotifyEventHandler;
				}

				_sprPLAccount = value;
				withBlock = _sprPLAccount;
				if (withBlock != null)
				{
					withBlock.Change += changeEventHandler;
					withBlock.ButtonClicked += editorNotifyEventHandler;
				}
			}
		}

		private FarPoint.Win.Spread.SheetView _sprPLAccount_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprPLAccount_Sheet1
		{
			get
			{
				return _sprPLAccount_Sheet1;
			}
		    set
			{
                _sprPLAccount_Sheet1 = value;
			}
		}

		private FarPoint.Win.Spread.FpSpread _sprOI;

		internal virtual FarPoint.Win.Spread.FpSpread sprOI
		{
			get
			{
				return _sprOI;
			}
		    set
			{
				ChangeEventHandler changeEventHandler = sprOI_Change;
				var withBlock = _sprOI;
				if (withBlock != null)
				{
					withBlock.Change -= changeEventHandler;
				}

				_sprOI = value;
				withBlock = _sprOI;
				if (withBlock != null)
				{
					withBlock.Change += changeEventHandler;
				}
			}
		}

		private FarPoint.Win.Spread.SheetView _sprOI_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprOI_Sheet1
		{
			get
			{
				return _sprOI_Sheet1;
			}
		    set
			{
                _sprOI_Sheet1 = value;
			}
		}

		private FarPoint.Win.Spread.FpSpread _sprFinishedProduct;

		internal virtual FarPoint.Win.Spread.FpSpread sprFinishedProduct
		{
			get
			{
				return _sprFinishedProduct;
			}
		    set
			{
				AdvanceEventHandler advanceEventHandler = sprFinishedProduct_Advance;
				MouseEventHandler mouseEventHandler = sprFinishedProduct_MouseDown;
				var withBlock = _sprFinishedProduct;
				if (withBlock != null)
				{
					withBlock.Advance -= advanceEventHandler;
					withBlock.MouseDown -= mouseEventHandler;
				}

				_sprFinishedProduct = value;
				withBlock = _sprFinishedProduct;
				if (withBlock != null)
				{
					withBlock.Advance += advanceEventHandler;
					withBlock.MouseDown += mouseEventHandler;
				}
			}
		}

		private FarPoint.Win.Spread.SheetView _sprFinishedProduct_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprFinishedProduct_Sheet1
		{
			get
			{
				return _sprFinishedProduct_Sheet1;
			}
		    set
			{
                _sprFinishedProduct_Sheet1 = value;
			}
		}

		private FarPoint.Win.Spread.FpSpread _sprRawmaterial;

		internal virtual FarPoint.Win.Spread.FpSpread sprRawmaterial
		{
			get
			{
				return _sprRawmaterial;
			}
		    set
			{
				AdvanceEventHandler advanceEventHandler = sprRawmaterial_Advance;
				MouseEventHandler mouseEventHandler = sprRawmaterial_MouseDown;
				var withBlock = _sprRawmaterial;
				if (withBlock != null)
				{
					withBlock.Advance -= advanceEventHandler;
					withBlock.MouseDown -= mouseEventHandler;
				}

				_sprRawmaterial = value;
				withBlock = _sprRawmaterial;
				if (withBlock != null)
				{
					withBlock.Advance += advanceEventHandler;
					withBlock.MouseDown += mouseEventHandler;
				}
			}
		}

		private FarPoint.Win.Spread.SheetView _sprRawmaterial_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprRawmaterial_Sheet1
		{
			get
			{
				return _sprRawmaterial_Sheet1;
			}
		    set
			{
                _sprRawmaterial_Sheet1 = value;
			}
		}

		private FarPoint.Win.Spread.FpSpread _sprGoodsTraded;

		internal virtual FarPoint.Win.Spread.FpSpread sprGoodsTraded
		{
			get
			{
				return _sprGoodsTraded;
			}
		    set
			{
				AdvanceEventHandler advanceEventHandler = sprGoodsTraded_Advance;
				MouseEventHandler mouseEventHandler = sprGoodsTraded_MouseDown;
				var withBlock = _sprGoodsTraded;
				if (withBlock != null)
				{
					withBlock.Advance -= advanceEventHandler;
					withBlock.MouseDown -= mouseEventHandler;
				}

				_sprGoodsTraded = value;
				withBlock = _sprGoodsTraded;
				if (withBlock != null)
				{
					withBlock.Advance += advanceEventHandler;
					withBlock.MouseDown += mouseEventHandler;
				}
			}
		}

		private FarPoint.Win.Spread.SheetView _sprGoodsTraded_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprGoodsTraded_Sheet1
		{
			get
			{
				return _sprGoodsTraded_Sheet1;
			}
		    set
			{
                _sprGoodsTraded_Sheet1 = value;
			}
		}

		private System.Windows.Forms.GroupBox _grpITR2CoOwnProperty;

		internal virtual System.Windows.Forms.GroupBox grpITR2CoOwnProperty
		{
			get
			{
				return _grpITR2CoOwnProperty;
			}
		    set
			{
                _grpITR2CoOwnProperty = value;
			}
		}

		private FarPoint.Win.Spread.FpSpread _sprITR2CoOwnerProp;

		internal virtual FarPoint.Win.Spread.FpSpread sprITR2CoOwnerProp
		{
			get
			{
				return _sprITR2CoOwnerProp;
			}
		    set
			{
				AdvanceEventHandler advanceEventHandler = sprITR2CoOwnerProp_Advance;
				MouseEventHandler mouseEventHandler = sprITR2CoOwnerProp_MouseDown;
				var withBlock = _sprITR2CoOwnerProp;
				if (withBlock != null)
				{
					withBlock.Advance -= advanceEventHandler;
					withBlock.MouseDown -= mouseEventHandler;
				}

				_sprITR2CoOwnerProp = value;
				withBlock = _sprITR2CoOwnerProp;
				if (withBlock != null)
				{
					withBlock.Advance += advanceEventHandler;
					withBlock.MouseDown += mouseEventHandler;
				}
			}
		}

		private FarPoint.Win.Spread.SheetView _sprITR2CoOwnerProp_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprITR2CoOwnerProp_Sheet1
		{
			get
			{
				return _sprITR2CoOwnerProp_Sheet1;
			}
		    set
			{
                _sprITR2CoOwnerProp_Sheet1 = value;
			}
		}

		private FarPoint.Win.Spread.FpSpread _sprBPSetOff;

		internal virtual FarPoint.Win.Spread.FpSpread sprBPSetOff
		{
			get
			{
				return _sprBPSetOff;
			}
		    set
			{
				ChangeEventHandler changeEventHandler = sprBPSetOff_Change;
				var withBlock = _sprBPSetOff;
				if (withBlock != null)
				{
					withBlock.Change -= changeEventHandler;
				}

				_sprBPSetOff = value;
				withBlock = _sprBPSetOff;
				if (withBlock != null)
				{
					withBlock.Change += changeEventHandler;
				}
			}
		}

		private FarPoint.Win.Spread.SheetView _sprBPSetOff_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprBPSetOff_Sheet1
		{
			get
			{
				return _sprBPSetOff_Sheet1;
			}
		    set
			{
                _sprBPSetOff_Sheet1 = value;
			}
		}

		private FarPoint.Win.Spread.FpSpread _sprSchBP;

		internal virtual FarPoint.Win.Spread.FpSpread sprSchBP
		{
			get
			{
				return _sprSchBP;
			}
		    set
			{
				ChangeEventHandler changeEventHandler = sprSchBP_Change;
				EditorNotifyEventHandler editorNotifyEventHandler = sprSchBP_ButtonClicked;
				var withBlock = _sprSchBP;
				if (withBlock != null)
				{
					withBlock.Change -= changeEventHandler;
					withBlock.ButtonClicked -= editorNotifyEventHandler;
				}

				_sprSchBP = value;
				withBlock = _sprSchBP;
				if (withBlock != null)
				{
					withBlock.Change += changeEventHandler;
					withBlock.ButtonClicked += editorNotifyEventHandler;
				}
			}
		}

		private FarPoint.Win.Spread.SheetView _sprSchBP_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprSchBP_Sheet1
		{
			get
			{
				return _sprSchBP_Sheet1;
			}
		    set
			{
                _sprSchBP_Sheet1 = value;
			}
		}

		private FarPoint.Win.Spread.FpSpread _sprDOA;

		internal virtual FarPoint.Win.Spread.FpSpread sprDOA
		{
			get
			{
				return _sprDOA;
			}
		    set
			{
				ChangeEventHandler changeEventHandler = sprDOA_Change;
				var withBlock = _sprDOA;
				if (withBlock != null)
				{
					withBlock.Change -= changeEventHandler;
				}

				_sprDOA = value;
				withBlock = _sprDOA;
				if (withBlock != null)
				{
					withBlock.Change += changeEventHandler;
				}
			}
		}

		private FarPoint.Win.Spread.SheetView _sprDOA_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprDOA_Sheet1
		{
			get
			{
				return _sprDOA_Sheet1;
			}
		    set
			{
                _sprDOA_Sheet1 = value;
			}
		}

		private FarPoint.Win.Spread.FpSpread _sprDPM;

		internal virtual FarPoint.Win.Spread.FpSpread sprDPM
		{
			get
			{
				return _sprDPM;
			}
		    set
			{
				ChangeEventHandler changeEventHandler = sprDPM_Change;
				var withBlock = _sprDPM;
				if (withBlock != null)
				{
					withBlock.Change -= changeEventHandler;
				}

				_sprDPM = value;
				withBlock = _sprDPM;
				if (withBlock != null)
				{
					withBlock.Change += changeEventHandler;
				}
			}
		}

		private FarPoint.Win.Spread.SheetView _sprDPM_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprDPM_Sheet1
		{
			get
			{
				return _sprDPM_Sheet1;
			}
		    set
			{
                _sprDPM_Sheet1 = value;
			}
		}

		private FarPoint.Win.Spread.FpSpread _sprDeduction35;

		internal virtual FarPoint.Win.Spread.FpSpread sprDeduction35
		{
			get
			{
				return _sprDeduction35;
			}
		    set
			{
                _sprDeduction35 = value;
			}
		}

		private FarPoint.Win.Spread.SheetView _sprDeduction35_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprDeduction35_Sheet1
		{
			get
			{
				return _sprDeduction35_Sheet1;
			}
		    set
			{
                _sprDeduction35_Sheet1 = value;
			}
		}

		private FarPoint.Win.Spread.FpSpread _sprDCG;

		internal virtual FarPoint.Win.Spread.FpSpread sprDCG
		{
			get
			{
				return _sprDCG;
			}
		    set
			{
				ChangeEventHandler changeEventHandler = sprDCG_Change;
				var withBlock = _sprDCG;
				if (withBlock != null)
				{
					withBlock.Change -= changeEventHandler;
				}

				_sprDCG = value;
				withBlock = _sprDCG;
				if (withBlock != null)
				{
					withBlock.Change += changeEventHandler;
				}
			}
		}

		private FarPoint.Win.Spread.SheetView _sprDCG_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprDCG_Sheet1
		{
			get
			{
				return _sprDCG_Sheet1;
			}
		    set
			{
                _sprDCG_Sheet1 = value;
			}
		}

		private FarPoint.Win.Spread.FpSpread _sprDEP;

		internal virtual FarPoint.Win.Spread.FpSpread sprDEP
		{
			get
			{
				return _sprDEP;
			}
		    set
			{
				ChangeEventHandler changeEventHandler = sprDEP_Change;
				var withBlock = _sprDEP;
				if (withBlock != null)
				{
					withBlock.Change -= changeEventHandler;
				}

				_sprDEP = value;
				withBlock = _sprDEP;
				if (withBlock != null)
				{
					withBlock.Change += changeEventHandler;
				}
			}
		}

		private FarPoint.Win.Spread.SheetView _sprDEP_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprDEP_Sheet1
		{
			get
			{
				return _sprDEP_Sheet1;
			}
		    set
			{
                _sprDEP_Sheet1 = value;
			}
		}

	   private System.Windows.Forms.TextBox _txtNetAgriIncome;

		internal virtual System.Windows.Forms.TextBox txtNetAgriIncome
		{
			get
			{
				return _txtNetAgriIncome;
			}
		    set
			{
				EventHandler eventHandler = txtGrossAgri_TextChanged;
				EventHandler eventHandler1 = txtNetAgriIncome_TextChanged;
				var withBlock = _txtNetAgriIncome;
				if (withBlock != null)
				{
					withBlock.TextChanged -= eventHandler;
					withBlock.TextChanged -= eventHandler1;
				}

				_txtNetAgriIncome = value;
				withBlock = _txtNetAgriIncome;
				if (withBlock != null)
				{
					withBlock.TextChanged += eventHandler;
					withBlock.TextChanged += eventHandler1;
				}
			}
		}
	}
}
