/*
 * Sets the title, shades alternate grid rows on load, prints the grid, and on close may open the
 * tax audit comparison form. Callers must set lblName.Text before showing, since all three read
 * it.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{

	public partial class frmComputationDetails : Form
	{
		public frmComputationDetails()
		{
			Load += frmComputationDetails_Load;
			// This call is required by the Windows Form Designer.
			InitializeComponent();
		}

		private void frmComputationDetails_Load(object sender, EventArgs e)
		{

			Text = "Computation Details- " + lblName.Text + " for A.Y. " + TPITRMod1.strAY;
			{
				Control withBlock = Panel1;
				// TextBackColor takes a Control by ref, so the panel passes through a Control
				// variable and is cast back.
				TPITRMod1.TextBackColor(ref withBlock);
				Panel1 = (Panel)withBlock;
			}

			short i;
			var loopTo = (short)(sprComputationReport_Sheet1.RowCount - 1);
			// Starting at 1 leaves row 0 unshaded; with 31 rows, rows 1, 3, …, 29 are shaded
			// unless locked.
			for (i = 1; i <= loopTo; i++)
			{
				if (i % 2 == 1 & !sprComputationReport_Sheet1.Rows[i].Locked)
				{
					sprComputationReport_Sheet1.Rows[i].BackColor = Color.FromArgb(236, 229, 255);
				}
			}
		}

		private void btnPreview_Click(object sender, EventArgs e)
		{
			string H;
			H = "/c/fb1 Computation Detail/n/n/c Assessee Name: /fb1" + lblName.Text + "/n/n/c A.Y.   :/fb1" + TPITRMod1.strAY + "/n/n";

			TPITRMod1.PrintSpreadSheet(sprComputationReport, H, "");
		}

		private void btnClose_Click(object sender, EventArgs e)
		{
			Close();
			// The comparison is case-sensitive, so only exactly "Yes" offers the audit check,
			// which is asked after this form closes.
			if (Operators.CompareString(TPITRMod1.strTaxAudit44AB, "Yes", false) == 0 && TPITRMod1.ShowDialogMSG("In case of Tax Audit u/s 44AB Following fields of ITR should be tallied with corresponding amount" + "\r\n" + "mentioned in Tax Audit report i.e Form 3CD." + "\r\n" + "Do you want to check that?") == DialogResult.Yes)
			{
				My.MyProject.Forms.frmTaxAuditCompare.lblname.Text = lblName.Text;
				My.MyProject.Forms.frmTaxAuditCompare.Show();
				My.MyProject.Forms.frmTaxAuditCompare.BringToFront();
			}
		}

		private void sprComputationReport_CellClick(object sender, CellClickEventArgs e)
		{
		}
	}
}
