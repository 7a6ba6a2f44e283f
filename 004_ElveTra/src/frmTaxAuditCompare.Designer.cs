namespace ElveTra
{
	[global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated]
	public partial class frmTaxAuditCompare : global::System.Windows.Forms.Form
	{
		private global::System.ComponentModel.IContainer components;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Panel1")]
		private global::System.Windows.Forms.Panel _Panel1;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label1")]
		private global::System.Windows.Forms.Label _Label1;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("btnOk")]
		private global::System.Windows.Forms.Button _btnOk;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprOI")]
		private global::FarPoint.Win.Spread.FpSpread _sprOI;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprOI_Sheet1")]
		private global::FarPoint.Win.Spread.SheetView _sprOI_Sheet1;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label3")]
		private global::System.Windows.Forms.Label _Label3;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label2")]
		private global::System.Windows.Forms.Label _Label2;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label4")]
		private global::System.Windows.Forms.Label _Label4;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("lblname")]
		private global::System.Windows.Forms.Label _lblname;

		public frmTaxAuditCompare()
		{
			base.Load += new global::System.EventHandler(this.frmTaxAuditCompare_Load);
			this.InitializeComponent();
		}

		[global::System.Diagnostics.DebuggerNonUserCode]
		protected override void Dispose(bool disposing)
		{
			try
			{
				if (disposing && this.components != null)
				{
					this.components.Dispose();
				}
			}
			finally
			{
				base.Dispose(disposing);
			}
		}
	}
}
