#pragma warning disable 1591

namespace ElveTra
{
	[global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
	public partial class frmITR2U_25 : global::System.Windows.Forms.Form
	{
		internal virtual global::FarPoint.Win.Spread.SheetView sprMinorIncome_Sheet1
		{
			get;
			set;
		}
		internal virtual global::FarPoint.Win.Spread.SheetView sprIncChargebleIT3_Sheet1
		{
			get;
			set;
		}
		internal virtual System.Windows.Forms.TextBox txtSchdSITotal
		{
			get;
			set;
		}
		internal virtual global::FarPoint.Win.Spread.SheetView sprITR2SchdFSI_Sheet1
		{
			get;
			set;
		}
		internal virtual System.Windows.Forms.TextBox txtTotIncDTANotAppl
		{
			get;
			set;
		}
		internal virtual System.Windows.Forms.TextBox txtTotIncDTAAppl
		{
			get;
			set;
		}
		internal virtual global::FarPoint.Win.Spread.SheetView sprITR2SchdTR_Sheet1
		{
			get;
			set;
		}
		internal virtual System.Windows.Forms.TextBox txtTotalTaxRefund
		{
			get;
			set;
		}
		internal virtual System.Windows.Forms.TextBox txtTaxReliefAY
		{
			get;
			set;
		}
		internal virtual System.Windows.Forms.TextBox txtTxReliefUS90A
		{
			get;
			set;
		}
		internal virtual System.Windows.Forms.TextBox txtTotTaxOnFSI
		{
			get;
			set;
		}
		internal virtual System.Windows.Forms.ComboBox cboTR
		{
			get;
			set;
		}
		internal virtual System.Windows.Forms.TextBox txtSITAXTotal
		{
			get;
			set;
		}
		internal virtual global::FarPoint.Win.Spread.SheetView sprPTI_Sheet1
		{
			get;
			set;
		}
		internal virtual System.Windows.Forms.TextBox txtSIincTot
		{
			get;
			set;
		}
		internal virtual global::FarPoint.Win.Spread.SheetView sprSchAMTC_Sheet1
		{
			get;
			set;
		}
		internal virtual System.Windows.Forms.TextBox txtAMTJC
		{
			get;
			set;
		}
		internal virtual System.Windows.Forms.TextBox txtAMTTotAdj
		{
			get;
			set;
		}
		internal virtual System.Windows.Forms.TextBox txtAMTAdj
		{
			get;
			set;
		}
		internal virtual System.Windows.Forms.TextBox txtAMTTotInc
		{
			get;
			set;
		}
	}

}
#pragma warning restore 1591
