using System;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR5U_25 : Form
	{

		private void DPMCalculation(int intCol)
		{
			if (intCol == 1)
			{
				sprDPM_Sheet1.Cells[7, intCol].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[1] { Operators.MultiplyObject(sprDPM_Sheet1.Cells[3, intCol].Value, 0.15) }, null, null, null);
				sprDPM_Sheet1.Cells[8, intCol].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[1] { Operators.MultiplyObject(sprDPM_Sheet1.Cells[6, intCol].Value, 0.075) }, null, null, null);
			}
			if (intCol == 2)
			{
				sprDPM_Sheet1.Cells[7, intCol].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[1] { Operators.MultiplyObject(sprDPM_Sheet1.Cells[3, intCol].Value, 0.3) }, null, null, null);
				sprDPM_Sheet1.Cells[8, intCol].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[1] { Operators.MultiplyObject(sprDPM_Sheet1.Cells[6, intCol].Value, 0.15) }, null, null, null);
			}
			if (intCol == 3)
			{
				sprDPM_Sheet1.Cells[7, intCol].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[1] { Operators.MultiplyObject(sprDPM_Sheet1.Cells[3, intCol].Value, 0.4) }, null, null, null);
				sprDPM_Sheet1.Cells[8, intCol].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[1] { Operators.MultiplyObject(sprDPM_Sheet1.Cells[6, intCol].Value, 0.2) }, null, null, null);
			}
			if (intCol == 4)
			{
				sprDPM_Sheet1.Cells[7, intCol].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[1] { Operators.MultiplyObject(sprDPM_Sheet1.Cells[3, intCol].Value, 0.45) }, null, null, null);
				sprDPM_Sheet1.Cells[8, intCol].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[1] { Operators.MultiplyObject(sprDPM_Sheet1.Cells[6, intCol].Value, 0.225) }, null, null, null);
			}
		}

		private void DOACalculation(int intCol)
		{
			if (intCol == 2)
			{
				sprDOA_Sheet1.Cells[7, intCol].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[1] { Operators.MultiplyObject(sprDOA_Sheet1.Cells[3, intCol].Value, 0.05) }, null, null, null);
				sprDOA_Sheet1.Cells[8, intCol].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[1] { Operators.MultiplyObject(sprDOA_Sheet1.Cells[6, intCol].Value, 0.025) }, null, null, null);
			}
			if (intCol == 3)
			{
				sprDOA_Sheet1.Cells[7, intCol].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[1] { Operators.MultiplyObject(sprDOA_Sheet1.Cells[3, intCol].Value, 0.1) }, null, null, null);
				sprDOA_Sheet1.Cells[8, intCol].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[1] { Operators.MultiplyObject(sprDOA_Sheet1.Cells[6, intCol].Value, 0.05) }, null, null, null);
			}
			if (intCol == 4)
			{
				sprDOA_Sheet1.Cells[7, intCol].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[1] { Operators.MultiplyObject(sprDOA_Sheet1.Cells[3, intCol].Value, 0.4) }, null, null, null);
				sprDOA_Sheet1.Cells[8, intCol].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[1] { Operators.MultiplyObject(sprDOA_Sheet1.Cells[6, intCol].Value, 0.2) }, null, null, null);
			}
			if (intCol == 5)
			{
				sprDOA_Sheet1.Cells[7, intCol].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[1] { Operators.MultiplyObject(sprDOA_Sheet1.Cells[3, intCol].Value, 0.1) }, null, null, null);
				sprDOA_Sheet1.Cells[8, intCol].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[1] { Operators.MultiplyObject(sprDOA_Sheet1.Cells[6, intCol].Value, 0.05) }, null, null, null);
			}
			if (intCol == 6)
			{
				sprDOA_Sheet1.Cells[7, intCol].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[1] { Operators.MultiplyObject(sprDOA_Sheet1.Cells[3, intCol].Value, 0.25) }, null, null, null);
				sprDOA_Sheet1.Cells[8, intCol].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[1] { Operators.MultiplyObject(sprDOA_Sheet1.Cells[6, intCol].Value, 0.125) }, null, null, null);
			}
			if (intCol == 7)
			{
				sprDOA_Sheet1.Cells[7, intCol].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[1] { Operators.MultiplyObject(sprDOA_Sheet1.Cells[3, intCol].Value, 0.2) }, null, null, null);
				sprDOA_Sheet1.Cells[8, intCol].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[1] { Operators.MultiplyObject(sprDOA_Sheet1.Cells[6, intCol].Value, 0.1) }, null, null, null);
			}
		}

		private void sprDEP_Change(object sender, ChangeEventArgs e)
		{
			sprSchBP_Sheet1.Cells[46, 5].Value = Conversion.Val(sprDEP_Sheet1.Cells[14, 2].Value);
		}

		private void sprDCG_Change(object sender, ChangeEventArgs e)
		{
			sprSTCG_Sheet1.Cells[49, 4].Value = Conversion.Val(sprDCG_Sheet1.Cells[14, 2].Value);
		}

		private void Cal_DEP_DCG()
		{
			if (Conversion.Val(sprDPM_Sheet1.Cells[16, 1].Value) > 0.0)
			{
				sprDEP_Sheet1.Cells[1, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[16, 1].Value);
			}
			else
			{
				sprDEP_Sheet1.Cells[1, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[17, 1].Value);
			}
			if (Conversion.Val(sprDPM_Sheet1.Cells[16, 2].Value) > 0.0)
			{
				sprDEP_Sheet1.Cells[2, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[16, 2].Value);
			}
			else
			{
				sprDEP_Sheet1.Cells[2, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[17, 2].Value);
			}
			if (Conversion.Val(sprDPM_Sheet1.Cells[16, 3].Value) > 0.0)
			{
				sprDEP_Sheet1.Cells[3, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[16, 3].Value);
			}
			else
			{
				sprDEP_Sheet1.Cells[3, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[17, 3].Value);
			}
			if (Conversion.Val(sprDPM_Sheet1.Cells[14, 4].Value) > 0.0)
			{
				sprDEP_Sheet1.Cells[4, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[14, 4].Value);
			}
			else
			{
				sprDEP_Sheet1.Cells[4, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[15, 4].Value);
			}
			if (Conversion.Val(sprDOA_Sheet1.Cells[12, 2].Value) > 0.0)
			{
				sprDEP_Sheet1.Cells[7, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[12, 2].Value);
			}
			else
			{
				sprDEP_Sheet1.Cells[7, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[11, 2].Value);
			}
			if (Conversion.Val(sprDOA_Sheet1.Cells[12, 3].Value) > 0.0)
			{
				sprDEP_Sheet1.Cells[8, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[12, 3].Value);
			}
			else
			{
				sprDEP_Sheet1.Cells[8, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[11, 3].Value);
			}
			if (Conversion.Val(sprDOA_Sheet1.Cells[12, 4].Value) > 0.0)
			{
				sprDEP_Sheet1.Cells[9, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[12, 4].Value);
			}
			else
			{
				sprDEP_Sheet1.Cells[9, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[11, 4].Value);
			}
			if (Conversion.Val(sprDOA_Sheet1.Cells[12, 5].Value) > 0.0)
			{
				sprDEP_Sheet1.Cells[11, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[12, 5].Value);
			}
			else
			{
				sprDEP_Sheet1.Cells[11, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[11, 5].Value);
			}
			if (Conversion.Val(sprDOA_Sheet1.Cells[12, 6].Value) > 0.0)
			{
				sprDEP_Sheet1.Cells[12, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[12, 6].Value);
			}
			else
			{
				sprDEP_Sheet1.Cells[12, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[11, 6].Value);
			}
			if (Conversion.Val(sprDOA_Sheet1.Cells[12, 7].Value) > 0.0)
			{
				sprDEP_Sheet1.Cells[13, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[12, 7].Value);
			}
			else
			{
				sprDEP_Sheet1.Cells[13, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[11, 7].Value);
			}
			sprDCG_Sheet1.Cells[1, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[19, 1].Value);
			sprDCG_Sheet1.Cells[2, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[19, 2].Value);
			sprDCG_Sheet1.Cells[3, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[19, 3].Value);
			sprDCG_Sheet1.Cells[4, 2].Value = Conversion.Val(sprDPM_Sheet1.Cells[19, 4].Value);
			sprDCG_Sheet1.Cells[7, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[14, 2].Value);
			sprDCG_Sheet1.Cells[8, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[14, 3].Value);
			sprDCG_Sheet1.Cells[9, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[14, 4].Value);
			sprDCG_Sheet1.Cells[11, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[14, 5].Value);
			sprDCG_Sheet1.Cells[12, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[14, 6].Value);
			sprDCG_Sheet1.Cells[13, 2].Value = Conversion.Val(sprDOA_Sheet1.Cells[14, 7].Value);
		}

		private void sprLTCG_Change(object sender, ChangeEventArgs e)
		{
			if (Operators.ConditionalCompareObjectEqual(sprLTCG_Sheet1.Cells[58, 4].Value, "5ADiii", false))
			{
				sprLTCG_Sheet1.Cells[74, 4].Value = Operators.SubtractObject(sprLTCG_Sheet1.Cells[64, 4].Value, sprLTCG_Sheet1.Cells[70, 4].Value);
				sprLTCG_Sheet1.Cells[72, 4].Value = 0;
				sprLTCG_Sheet1.Cells[73, 4].Value = 0;
			}
			else
			{
				sprLTCG_Sheet1.Cells[72, 4].Value = Operators.SubtractObject(sprLTCG_Sheet1.Cells[64, 4].Value, sprLTCG_Sheet1.Cells[70, 4].Value);
				sprLTCG_Sheet1.Cells[73, 4].Value = Operators.SubtractObject(sprLTCG_Sheet1.Cells[64, 5].Value, sprLTCG_Sheet1.Cells[70, 5].Value);
				sprLTCG_Sheet1.Cells[74, 4].Value = 0;
			}
			CalculateTotalCG();
		}

		private void sprSTCG_Change(object sender, ChangeEventArgs e)
		{
			CalculateTotalCG();
		}

		private void txtTotalLTCG_TextChanged(object sender, EventArgs e)
		{
		}
	}
}
