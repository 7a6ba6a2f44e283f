using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR1_26 : Form
	{
		private void frmITR1_KeyDown(object sender, KeyEventArgs e)
		{
			if (e.KeyCode == Keys.F2)
			{
				PicFillFrmComputation_Click(RuntimeHelpers.GetObjectValue(sender), e);
			}
			else if (e.KeyCode == Keys.F3)
			{
				PicSave_Click(RuntimeHelpers.GetObjectValue(sender), e);
			}
			else if (e.KeyCode == Keys.F4)
			{
				PicValidateData_Click(RuntimeHelpers.GetObjectValue(sender), e);
			}
			else if (e.KeyCode == Keys.F5)
			{
				PicNonEReturnAckno_Click(RuntimeHelpers.GetObjectValue(sender), e);
			}
			else if (e.KeyCode == Keys.F6)
			{
				PicGenerateJson_Click(RuntimeHelpers.GetObjectValue(sender), e);
			}
			else if (e.KeyCode == Keys.F7)
			{
				picValidateJson_Click(RuntimeHelpers.GetObjectValue(sender), e);
			}
			else if (e.KeyCode == Keys.F8)
			{
				PicPreview_Click(RuntimeHelpers.GetObjectValue(sender), e);
			}
			else if (e.KeyCode == Keys.F10)
			{
				PicImportJson_Click(RuntimeHelpers.GetObjectValue(sender), e);
			}
			else if (e.KeyCode == Keys.F11)
			{
				PicUploadReturn_Click(RuntimeHelpers.GetObjectValue(sender), e);
			}
			else if (e.KeyCode == Keys.F12)
			{
				PicDSC_Click(RuntimeHelpers.GetObjectValue(sender), e);
			}
		}

		private void TextBox2_MouseEnter(object sender, EventArgs e)
		{
			ToolTip1.SetToolTip(txtFirstName, "First Name");
		}

		private void TextBox3_MouseEnter(object sender, EventArgs e)
		{
			ToolTip1.SetToolTip(txtMiddleName, "Middle Name");
		}

		private void TextBox4_MouseEnter(object sender, EventArgs e)
		{
			ToolTip1.SetToolTip(txtLastName, "Last Name");
		}

		private void ToolTip1_Draw(object sender, DrawToolTipEventArgs e)
		{
			e.DrawBackground();
			e.DrawBorder();
			e.DrawText();
		}
	}
}
