using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
	public partial class frmITR6_26 : System.Windows.Forms.Form
	{
		#region Form Events
		private void sprSchBP_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			sprSchBP_Sheet1.Cells[19, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[10, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[11, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[12, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[13, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[14, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[15, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[16, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[17, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[18, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[126, 5].Value);
			sprSchBP_Sheet1.Cells[26, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[21, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[22, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[23, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[24, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[25, 5].Value);
			sprSchBP_Sheet1.Cells[31, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[28, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[29, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[30, 5].Value);
			sprSchBP_Sheet1.Cells[32, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[1, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[2, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[3, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[7, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[8, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[9, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[19, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[20, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[26, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[31, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[128, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[131, 5].Value);
			sprSchBP_Sheet1.Cells[41, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[33, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[34, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[35, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[36, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[37, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[38, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[39, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[40, 5].Value);
			sprSchBP_Sheet1.Cells[42, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[32, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[41, 5].Value);
			sprSchBP_Sheet1.Cells[47, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[45, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[46, 5].Value);
			sprSchBP_Sheet1.Cells[48, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[42, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[43, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[47, 5].Value);
			sprSchBP_Sheet1.Cells[68, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[56, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[57, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[58, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[59, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[60, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[61, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[62, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[63, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[64, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[65, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[66, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[67, 5].Value);
			sprSchBP_Sheet1.Cells[76, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[71, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[72, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[73, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[74, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[75, 5].Value);
			sprSchBP_Sheet1.Cells[78, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[49, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[50, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[51, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[52, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[53, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[54, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[55, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[68, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[69, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[70, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[76, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[77, 5].Value);
			sprSchBP_Sheet1.Cells[87, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[79, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[80, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[81, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[82, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[83, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[84, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[85, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[86, 5].Value);
			sprSchBP_Sheet1.Cells[88, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[48, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[78, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[87, 5].Value);
			sprSchBP_Sheet1.Cells[99, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[90, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[91, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[92, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[93, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[94, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[95, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[96, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[97, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[98, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[127, 5].Value);
			sprSchBP_Sheet1.Cells[100, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[88, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[99, 5].Value);
			sprSchBP_Sheet1.Cells[106, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[100, 5].Value);
			sprSchBP_Sheet1.Cells[107, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[101, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[102, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[103, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[104, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[105, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[106, 5].Value);
			sprSchBP_Sheet1.Cells[108, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[26, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[101, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[102, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[103, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[104, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[105, 5].Value);
			sprSchBP_Sheet1.Cells[113, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[110, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[111, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[112, 5].Value);
			sprSchBP_Sheet1.Cells[118, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[115, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[116, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[117, 5].Value);
			sprSchBP_Sheet1.Cells[120, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[118, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[119, 5].Value);
			txt115BBG.Text = Conversions.ToString(Operators.AddObject(Operators.AddObject(sprSchBP_Sheet1.Cells[7, 5].Value, sprSchBP_Sheet1.Cells[8, 5].Value), sprSchBP_Sheet1.Cells[9, 5].Value));
			BPSetOff(Conversions.ToDouble(sprSchBP_Sheet1.Cells[107, 5].Value));
		}

        private void sprBPSetOff_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            BPSetOff(Conversions.ToDouble(sprSchBP_Sheet1.Cells[107, 5].Value));
        }
		#endregion
	}
}
