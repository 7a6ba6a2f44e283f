using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Data.OleDb;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using ElveTra.My;

namespace ElveTra
{
	public partial class frmITR5_25 : Form
	{
		private void FillCGQuartlyBreakUp(short intBFLARow, short intCGRow)
		{
			double num = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSetoffBfLosses_Sheet1.Cells[(int)intBFLARow, 5].Value));
			if (num > Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSetOffCY_Sheet1.Cells[(int)intCGRow, 5].Value)))
			{
				num -= Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSetOffCY_Sheet1.Cells[(int)intCGRow, 5].Value));
			}
			else
			{
				this.sprSetOffCY_Sheet1.Cells[(int)intCGRow, 5].Value = num;
				num = 0.0;
			}
			if (num > 0.0)
			{
				if (num > Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSetOffCY_Sheet1.Cells[(int)intCGRow, 4].Value)))
				{
					num -= Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSetOffCY_Sheet1.Cells[(int)intCGRow, 4].Value));
				}
				else
				{
					this.sprSetOffCY_Sheet1.Cells[(int)intCGRow, 4].Value = num;
					num = 0.0;
				}
			}
			else
			{
				this.sprSetOffCY_Sheet1.Cells[(int)intCGRow, 1].Value = 0;
				this.sprSetOffCY_Sheet1.Cells[(int)intCGRow, 2].Value = 0;
				this.sprSetOffCY_Sheet1.Cells[(int)intCGRow, 3].Value = 0;
				this.sprSetOffCY_Sheet1.Cells[(int)intCGRow, 4].Value = 0;
			}
			if (num > 0.0)
			{
				if (num > Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSetOffCY_Sheet1.Cells[(int)intCGRow, 3].Value)))
				{
					num -= Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSetOffCY_Sheet1.Cells[(int)intCGRow, 3].Value));
				}
				else
				{
					this.sprSetOffCY_Sheet1.Cells[(int)intCGRow, 3].Value = num;
					num = 0.0;
				}
			}
			else
			{
				this.sprSetOffCY_Sheet1.Cells[(int)intCGRow, 3].Value = 0;
				this.sprSetOffCY_Sheet1.Cells[(int)intCGRow, 2].Value = 0;
				this.sprSetOffCY_Sheet1.Cells[(int)intCGRow, 1].Value = 0;
			}
			if (num > 0.0)
			{
				if (num > Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSetOffCY_Sheet1.Cells[(int)intCGRow, 2].Value)))
				{
					num -= Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSetOffCY_Sheet1.Cells[(int)intCGRow, 2].Value));
				}
				else
				{
					this.sprSetOffCY_Sheet1.Cells[(int)intCGRow, 2].Value = num;
					num = 0.0;
				}
			}
			else
			{
				this.sprSetOffCY_Sheet1.Cells[(int)intCGRow, 1].Value = 0;
				this.sprSetOffCY_Sheet1.Cells[(int)intCGRow, 2].Value = 0;
			}
			if (num > 0.0)
			{
				this.sprSetOffCY_Sheet1.Cells[(int)intCGRow, 1].Value = num;
				num = 0.0;
				return;
			}
			this.sprSetOffCY_Sheet1.Cells[(int)intCGRow, 1].Value = 0;
		}
	}
}
