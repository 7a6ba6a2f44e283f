using System;
using System.Windows.Forms;

using Microsoft.VisualBasic;       
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR7_26 : System.Windows.Forms.Form
	{
		private void sprSchER_Change(Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			sprSchER_Sheet1.Cells[0, 3].Text = Convert.ToString(Conversion.Val(sprSchER_Sheet1.Cells[0, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[0, 2].Value));

			sprSchER_Sheet1.Cells[1, 1].Value = Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[0, 1].Value) * 0.85d);
			sprSchER_Sheet1.Cells[1, 2].Value = Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[0, 2].Value) * 0.85d);
			sprSchER_Sheet1.Cells[1, 3].Text = Convert.ToString(Conversion.Val(sprSchER_Sheet1.Cells[1, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[1, 2].Value));

			sprSchER_Sheet1.Cells[2, 3].Text = Convert.ToString(Conversion.Val(sprSchER_Sheet1.Cells[2, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[2, 2].Value));

			sprSchER_Sheet1.Cells[3, 3].Text = Convert.ToString(Conversion.Val(sprSchER_Sheet1.Cells[3, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[3, 2].Value));

			sprSchER_Sheet1.Cells[4, 3].Text = Convert.ToString(Conversion.Val(sprSchER_Sheet1.Cells[4, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[4, 2].Value));

			sprSchER_Sheet1.Cells[5, 3].Text = Convert.ToString(Conversion.Val(sprSchER_Sheet1.Cells[5, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[5, 2].Value));

			sprSchER_Sheet1.Cells[6, 3].Text = Convert.ToString(Conversion.Val(sprSchER_Sheet1.Cells[6, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[6, 2].Value));

			sprSchER_Sheet1.Cells[7, 3].Text = Convert.ToString(Conversion.Val(sprSchER_Sheet1.Cells[7, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[7, 2].Value));

			sprSchER_Sheet1.Cells[8, 3].Text = Convert.ToString(Conversion.Val(sprSchER_Sheet1.Cells[8, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[8, 2].Value));

			sprSchER_Sheet1.Cells[9, 3].Text = Convert.ToString(Conversion.Val(sprSchER_Sheet1.Cells[9, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[9, 2].Value));

			sprSchER_Sheet1.Cells[10, 3].Text = Convert.ToString(Conversion.Val(sprSchER_Sheet1.Cells[10, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[10, 2].Value));

			sprSchER_Sheet1.Cells[11, 3].Text = Convert.ToString(Conversion.Val(sprSchER_Sheet1.Cells[11, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[11, 2].Value));

			sprSchER_Sheet1.Cells[12, 1].Text = Convert.ToString(Conversion.Val(sprSchER_Sheet1.Cells[1, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[2, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[3, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[4, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[5, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[6, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[7, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[8, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[9, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[10, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[11, 1].Value));
			sprSchER_Sheet1.Cells[12, 2].Text = Convert.ToString(Conversion.Val(sprSchER_Sheet1.Cells[1, 2].Value) + Conversion.Val(sprSchER_Sheet1.Cells[2, 2].Value) + Conversion.Val(sprSchER_Sheet1.Cells[3, 2].Value) + Conversion.Val(sprSchER_Sheet1.Cells[4, 2].Value) + Conversion.Val(sprSchER_Sheet1.Cells[5, 2].Value) + Conversion.Val(sprSchER_Sheet1.Cells[6, 2].Value) + Conversion.Val(sprSchER_Sheet1.Cells[7, 2].Value) + Conversion.Val(sprSchER_Sheet1.Cells[8, 2].Value) + Conversion.Val(sprSchER_Sheet1.Cells[9, 2].Value) + Conversion.Val(sprSchER_Sheet1.Cells[10, 2].Value) + Conversion.Val(sprSchER_Sheet1.Cells[11, 2].Value));
			sprSchER_Sheet1.Cells[12, 3].Text = Convert.ToString(Conversion.Val(sprSchER_Sheet1.Cells[1, 3].Value) + Conversion.Val(sprSchER_Sheet1.Cells[2, 3].Value) + Conversion.Val(sprSchER_Sheet1.Cells[3, 3].Value) + Conversion.Val(sprSchER_Sheet1.Cells[4, 3].Value) + Conversion.Val(sprSchER_Sheet1.Cells[5, 3].Value) + Conversion.Val(sprSchER_Sheet1.Cells[6, 3].Value) + Conversion.Val(sprSchER_Sheet1.Cells[7, 3].Value) + Conversion.Val(sprSchER_Sheet1.Cells[8, 3].Value) + Conversion.Val(sprSchER_Sheet1.Cells[9, 3].Value) + Conversion.Val(sprSchER_Sheet1.Cells[10, 3].Value) + Conversion.Val(sprSchER_Sheet1.Cells[11, 3].Value));

			sprSchER_Sheet1.Cells[14, 3].Text = Convert.ToString(Conversion.Val(sprSchER_Sheet1.Cells[14, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[14, 2].Value));
			sprSchER_Sheet1.Cells[15, 3].Text = Convert.ToString(Conversion.Val(sprSchER_Sheet1.Cells[15, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[15, 2].Value));
			sprSchER_Sheet1.Cells[16, 3].Text = Convert.ToString(Conversion.Val(sprSchER_Sheet1.Cells[16, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[16, 2].Value));
			sprSchER_Sheet1.Cells[17, 3].Text = Convert.ToString(Conversion.Val(sprSchER_Sheet1.Cells[17, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[17, 2].Value));
			sprSchER_Sheet1.Cells[18, 3].Text = Convert.ToString(Conversion.Val(sprSchER_Sheet1.Cells[18, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[18, 2].Value));
			sprSchER_Sheet1.Cells[19, 3].Text = Convert.ToString(Conversion.Val(sprSchER_Sheet1.Cells[19, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[19, 2].Value));
			sprSchER_Sheet1.Cells[20, 3].Text = Convert.ToString(Conversion.Val(sprSchER_Sheet1.Cells[20, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[20, 2].Value));
			sprSchER_Sheet1.Cells[21, 3].Text = Convert.ToString(Conversion.Val(sprSchER_Sheet1.Cells[21, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[21, 2].Value));

			sprSchER_Sheet1.Cells[13, 1].Text = Convert.ToString(Conversion.Val(sprSchER_Sheet1.Cells[14, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[15, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[16, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[17, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[18, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[19, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[20, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[21, 1].Value));
			sprSchER_Sheet1.Cells[13, 2].Text = Convert.ToString(Conversion.Val(sprSchER_Sheet1.Cells[14, 2].Value) + Conversion.Val(sprSchER_Sheet1.Cells[15, 2].Value) + Conversion.Val(sprSchER_Sheet1.Cells[16, 2].Value) + Conversion.Val(sprSchER_Sheet1.Cells[17, 2].Value) + Conversion.Val(sprSchER_Sheet1.Cells[18, 2].Value) + Conversion.Val(sprSchER_Sheet1.Cells[19, 2].Value) + Conversion.Val(sprSchER_Sheet1.Cells[20, 2].Value) + Conversion.Val(sprSchER_Sheet1.Cells[21, 2].Value));
			sprSchER_Sheet1.Cells[13, 3].Text = Convert.ToString(Conversion.Val(sprSchER_Sheet1.Cells[14, 3].Value) + Conversion.Val(sprSchER_Sheet1.Cells[15, 3].Value) + Conversion.Val(sprSchER_Sheet1.Cells[16, 3].Value) + Conversion.Val(sprSchER_Sheet1.Cells[17, 3].Value) + Conversion.Val(sprSchER_Sheet1.Cells[18, 3].Value) + Conversion.Val(sprSchER_Sheet1.Cells[19, 3].Value) + Conversion.Val(sprSchER_Sheet1.Cells[20, 3].Value) + Conversion.Val(sprSchER_Sheet1.Cells[21, 3].Value));

			sprSchER_Sheet1.Cells[23, 3].Text = Convert.ToString(Conversion.Val(sprSchER_Sheet1.Cells[23, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[23, 2].Value));
			sprSchER_Sheet1.Cells[24, 3].Text = Convert.ToString(Conversion.Val(sprSchER_Sheet1.Cells[24, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[24, 2].Value));
			sprSchER_Sheet1.Cells[25, 3].Text = Convert.ToString(Conversion.Val(sprSchER_Sheet1.Cells[25, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[25, 2].Value));
			sprSchER_Sheet1.Cells[26, 3].Text = Convert.ToString(Conversion.Val(sprSchER_Sheet1.Cells[26, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[26, 2].Value));
			sprSchER_Sheet1.Cells[27, 3].Text = Convert.ToString(Conversion.Val(sprSchER_Sheet1.Cells[27, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[27, 2].Value));
			sprSchER_Sheet1.Cells[28, 3].Text = Convert.ToString(Conversion.Val(sprSchER_Sheet1.Cells[28, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[28, 2].Value));
			sprSchER_Sheet1.Cells[29, 3].Text = Convert.ToString(Conversion.Val(sprSchER_Sheet1.Cells[29, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[29, 2].Value));
			sprSchER_Sheet1.Cells[22, 1].Text = Convert.ToString(Conversion.Val(sprSchER_Sheet1.Cells[23, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[24, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[25, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[26, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[27, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[28, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[29, 1].Value));
			sprSchER_Sheet1.Cells[22, 2].Text = Convert.ToString(Conversion.Val(sprSchER_Sheet1.Cells[23, 2].Value) + Conversion.Val(sprSchER_Sheet1.Cells[24, 2].Value) + Conversion.Val(sprSchER_Sheet1.Cells[25, 2].Value) + Conversion.Val(sprSchER_Sheet1.Cells[26, 2].Value) + Conversion.Val(sprSchER_Sheet1.Cells[27, 2].Value) + Conversion.Val(sprSchER_Sheet1.Cells[28, 2].Value) + Conversion.Val(sprSchER_Sheet1.Cells[29, 2].Value));
			sprSchER_Sheet1.Cells[22, 3].Text = Convert.ToString(Conversion.Val(sprSchER_Sheet1.Cells[23, 3].Value) + Conversion.Val(sprSchER_Sheet1.Cells[24, 3].Value) + Conversion.Val(sprSchER_Sheet1.Cells[25, 3].Value) + Conversion.Val(sprSchER_Sheet1.Cells[26, 3].Value) + Conversion.Val(sprSchER_Sheet1.Cells[27, 3].Value) + Conversion.Val(sprSchER_Sheet1.Cells[28, 3].Value) + Conversion.Val(sprSchER_Sheet1.Cells[29, 3].Value));

			sprSchER_Sheet1.Cells[30, 1].Text = Convert.ToString(Conversion.Val(sprSchER_Sheet1.Cells[12, 1].Value) - Conversion.Val(sprSchER_Sheet1.Cells[13, 1].Value) - Conversion.Val(sprSchER_Sheet1.Cells[24, 1].Value) - Conversion.Val(sprSchER_Sheet1.Cells[25, 1].Value) - Conversion.Val(sprSchER_Sheet1.Cells[26, 1].Value) - Conversion.Val(sprSchER_Sheet1.Cells[27, 1].Value) - Conversion.Val(sprSchER_Sheet1.Cells[28, 1].Value) - Conversion.Val(sprSchER_Sheet1.Cells[29, 1].Value));
			if ((Conversion.Val(sprSchER_Sheet1.Cells[30, 1].Value)) < 0)
			{
				sprSchER_Sheet1.Cells[30, 1].Text = Convert.ToString(0);
			}
			sprSchER_Sheet1.Cells[30, 2].Text = Convert.ToString(Conversion.Val(sprSchER_Sheet1.Cells[12, 2].Value) - Conversion.Val(sprSchER_Sheet1.Cells[13, 2].Value) - Conversion.Val(sprSchER_Sheet1.Cells[24, 2].Value) - Conversion.Val(sprSchER_Sheet1.Cells[25, 2].Value) - Conversion.Val(sprSchER_Sheet1.Cells[26, 2].Value) - Conversion.Val(sprSchER_Sheet1.Cells[27, 2].Value) - Conversion.Val(sprSchER_Sheet1.Cells[28, 2].Value) - Conversion.Val(sprSchER_Sheet1.Cells[29, 2].Value));
			if ((Conversion.Val(sprSchER_Sheet1.Cells[30, 2].Value)) < 0)
			{
				sprSchER_Sheet1.Cells[30, 2].Text = Convert.ToString(0);
			}
			sprSchER_Sheet1.Cells[30, 3].Text = Convert.ToString(Conversion.Val(sprSchER_Sheet1.Cells[12, 3].Value) - Conversion.Val(sprSchER_Sheet1.Cells[13, 3].Value) - Conversion.Val(sprSchER_Sheet1.Cells[24, 3].Value) - Conversion.Val(sprSchER_Sheet1.Cells[25, 3].Value) - Conversion.Val(sprSchER_Sheet1.Cells[26, 3].Value) - Conversion.Val(sprSchER_Sheet1.Cells[27, 3].Value) - Conversion.Val(sprSchER_Sheet1.Cells[28, 3].Value) - Conversion.Val(sprSchER_Sheet1.Cells[29, 3].Value));
			if ((Conversion.Val(sprSchER_Sheet1.Cells[30, 3].Value)) < 0)
			{
				sprSchER_Sheet1.Cells[30, 3].Text = Convert.ToString(0);
			}

			sprSchER_Sheet1.Cells[31, 3].Text = Convert.ToString(Conversion.Val(sprSchER_Sheet1.Cells[31, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[31, 2].Value));

			sprSchER_Sheet1.Cells[32, 3].Text = Convert.ToString(Conversion.Val(sprSchER_Sheet1.Cells[32, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[32, 2].Value));

			sprSchER_Sheet1.Cells[33, 3].Text = Convert.ToString(Conversion.Val(sprSchER_Sheet1.Cells[33, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[33, 2].Value));

			sprSchER_Sheet1.Cells[33, 1].Text = Convert.ToString(Conversion.Val(sprSchER_Sheet1.Cells[30, 1].Value) - Conversion.Val(sprSchER_Sheet1.Cells[31, 1].Value) + Conversion.Val(sprSchER_Sheet1.Cells[32, 1].Value));
			if ((Conversion.Val(sprSchER_Sheet1.Cells[33, 1].Value)) < 0)
			{
				sprSchER_Sheet1.Cells[33, 1].Text = Convert.ToString(0);
			}
			sprSchER_Sheet1.Cells[33, 2].Text = Convert.ToString(Conversion.Val(sprSchER_Sheet1.Cells[30, 2].Value) - Conversion.Val(sprSchER_Sheet1.Cells[31, 2].Value) + Conversion.Val(sprSchER_Sheet1.Cells[32, 2].Value));
			if ((Conversion.Val(sprSchER_Sheet1.Cells[33, 2].Value)) < 0)
			{
				sprSchER_Sheet1.Cells[33, 2].Text = Convert.ToString(0);
			}
			sprSchER_Sheet1.Cells[33, 3].Text = Convert.ToString(Conversion.Val(sprSchER_Sheet1.Cells[30, 3].Value) - Conversion.Val(sprSchER_Sheet1.Cells[31, 3].Value) + Conversion.Val(sprSchER_Sheet1.Cells[32, 3].Value));
			if ((Conversion.Val(sprSchER_Sheet1.Cells[33, 3].Value)) < 0)
			{
				sprSchER_Sheet1.Cells[33, 3].Text = Convert.ToString(0);
			}

			txtAmtApplied.Text = Convert.ToString(Conversion.Val(sprSchER_Sheet1.Cells[33, 3].Value));
			txtschA_A1AaDifference.Text = Convert.ToString(Microsoft.VisualBasic.CompilerServices.Operators.SubtractObject(sprSchER_Sheet1.Cells[0, 3].Value, sprSchER_Sheet1.Cells[1, 3].Value));
			txtVolContribution_TextChanged(null, null);
        }
    }
}
