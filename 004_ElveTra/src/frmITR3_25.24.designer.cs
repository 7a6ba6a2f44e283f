using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR3_25 : Form
	{
		private void CGSetOff()
		{
			double num = 0.0;
			double num3;
			double num5 = 0.0;
			num3 = 0.0;
			double num7 = 0.0;
			double num9;
			double num11 = 0.0;
			double num13 = 0.0;
			double num15 = 0.0;
			num3 = 0.0;
			num9 = 0.0;
			double num17 = 0.0;
			double num19;
			double num39;
			double num21 = 0.0;
			double num23;
			double num25;
			double num27;
			double num29 = 0.0;
			double num31;
			double num33;
			num17 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 3].Value);
			num19 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 4].Value);
			num39 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 5].Value);
			num21 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 6].Value);
			num23 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 7].Value);
			num25 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 8].Value);
			num27 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 9].Value);
			num29 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 10].Value);
			num31 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 11].Value);
			for (int i = 1; i <= 9; i++)
			{
				sprCGSetOffLOsses_Sheet1.Cells[i, 3].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[i, 4].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[i, 5].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[i, 7].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[i, 8].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[i, 9].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[i, 10].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[i, 11].Text = "";
			}
			num = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value);
			num3 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value);
			num5 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value);
			num7 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value);
			num13 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[5, 12].Value);
			num9 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value);
			num11 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value);
			num15 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value);
			num33 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[9, 12].Value);
			string stcgApplicable;
			if (TPITRMod1.dtOption.Select("KeyName ='STCGApp'").Length > 0)
			{
				stcgApplicable = TPITRMod1.dtOption.Select("KeyName ='STCGApp'")[0]["KeyValue"].ToString();
			}
			else
			{
				stcgApplicable = "False";
			}
			bool flag = Conversions.ToBoolean(stcgApplicable);
			if (flag)
			{
				if (num39 > 0.0)
				{
					if (num7 > 0.0)
					{
						if (num7 >= num39)
						{
							sprCGSetOffLOsses_Sheet1.Cells[3, 5].Value = num39;
							num7 -= num39;
							num39 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[3, 5].Value = num7;
							num39 -= num7;
							num7 = 0.0;
						}
					}
					if (num3 > 0.0)
					{
						if (num3 >= num39)
						{
							sprCGSetOffLOsses_Sheet1.Cells[2, 5].Value = num39;
							num3 -= num39;
							num39 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[2, 5].Value = num3;
							num39 -= num3;
							num3 = 0.0;
						}
					}
					if (num15 > 0.0)
					{
						if (num15 >= num39)
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value = num39;
							num15 -= num39;
							num39 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value = num15;
							num39 -= num15;
							num15 = 0.0;
						}
					}
					if (num > 0.0)
					{
						if (num >= num39)
						{
							sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = num39;
							num -= num39;
							num39 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = num;
							num39 -= num;
							num = 0.0;
						}
					}
					if (num11 > 0.0)
					{
						if (num11 >= num39)
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = num39;
							num11 -= num39;
							num39 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = num11;
							num39 -= num11;
							num11 = 0.0;
						}
					}
					if (num9 > 0.0)
					{
						if (num9 >= num39)
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = num39;
							num9 -= num39;
							num39 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = num9;
							num39 -= num9;
							num9 = 0.0;
						}
					}
					if (num13 > 0.0)
					{
						if (num13 >= num39)
						{
							sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = num39;
							num13 -= num39;
							num39 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = num13;
							num39 -= num13;
							num13 = 0.0;
						}
					}
					if (num33 > 0.0)
					{
						if (num33 >= num39)
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value = num39;
							num33 -= num39;
							num39 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value = num33;
							num39 -= num33;
							num33 = 0.0;
						}
					}
				}
				if (num19 > 0.0)
				{
					if (num5 > 0.0)
					{
						if (num5 >= num19)
						{
							sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = num19;
							num5 -= num19;
							num19 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = num5;
							num19 -= num5;
							num5 = 0.0;
						}
					}
					if (num7 > 0.0)
					{
						if (num7 >= num19)
						{
							sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = num19;
							num7 -= num19;
							num19 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = num7;
							num19 -= num7;
							num7 = 0.0;
						}
					}
					if (num19 > 0.0 && num15 > 0.0)
					{
						if (num15 >= num19)
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value = num19;
							num15 -= num19;
							num19 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value = num15;
							num19 -= num15;
							num15 = 0.0;
						}
					}
					if (num > 0.0)
					{
						if (num >= num19)
						{
							sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = num19;
							num -= num19;
							num19 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = num;
							num19 -= num;
							num = 0.0;
						}
					}
					if (num19 > 0.0 && num11 > 0.0)
					{
						if (num11 >= num19)
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = num19;
							num11 -= num19;
							num19 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = num11;
							num19 -= num11;
							num11 = 0.0;
						}
					}
					if (num19 > 0.0 && num9 > 0.0)
					{
						if (num9 >= num19)
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = num19;
							num9 -= num19;
							num19 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = num9;
							num19 -= num9;
							num9 = 0.0;
						}
					}
					if (num13 > 0.0)
					{
						if (num13 >= num19)
						{
							sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = num19;
							num13 -= num19;
							num19 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = num13;
							num19 -= num13;
							num13 = 0.0;
						}
					}
					if (num19 > 0.0 && num33 > 0.0)
					{
						if (num33 >= num19)
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value = num19;
							num33 -= num19;
							num19 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value = num33;
							num19 -= num33;
							num33 = 0.0;
						}
					}
				}
				if (num17 > 0.0)
				{
					if (num5 > 0.0)
					{
						if (num5 >= num17)
						{
							sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = num17;
							num5 -= num17;
							num17 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = num5;
							num17 -= num5;
							num5 = 0.0;
						}
					}
					if (num7 > 0.0)
					{
						if (num7 >= num17)
						{
							sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = num17;
							num7 -= num17;
							num17 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = num7;
							num17 -= num7;
							num7 = 0.0;
						}
					}
					if (num3 > 0.0)
					{
						if (num3 >= num17)
						{
							sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = num17;
							num3 -= num17;
							num17 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = num3;
							num17 -= num3;
							num3 = 0.0;
						}
					}
					if (num17 > 0.0 && num15 > 0.0)
					{
						if (num15 >= num17)
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value = num17;
							num15 -= num17;
							num17 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value = num15;
							num17 -= num15;
							num15 = 0.0;
						}
					}
					if (num17 > 0.0 && num11 > 0.0)
					{
						if (num11 >= num17)
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = num17;
							num11 -= num17;
							num17 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = num11;
							num17 -= num11;
							num11 = 0.0;
						}
					}
					if (num17 > 0.0 && num9 > 0.0)
					{
						if (num9 >= num17)
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = num17;
							num9 -= num17;
							num17 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = num9;
							num17 -= num9;
							num9 = 0.0;
						}
					}
					if (num13 > 0.0)
					{
						if (num13 >= num17)
						{
							sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = num17;
							num13 -= num17;
							num17 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = num13;
							num17 -= num13;
							num13 = 0.0;
						}
					}
					if (num17 > 0.0 && num33 > 0.0)
					{
						if (num33 >= num17)
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value = num17;
							num33 -= num17;
							num17 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value = num33;
							num17 -= num33;
							num33 = 0.0;
						}
					}
				}
				if (num21 > 0.0)
				{
					if (num21 > 0.0 && num5 > 0.0)
					{
						if (num5 >= num21)
						{
							sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = num21;
							num5 -= num21;
							num21 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = num5;
							num21 -= num5;
							num5 = 0.0;
						}
					}
					if (num21 > 0.0 && num15 > 0.0)
					{
						if (num15 >= num21)
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value = num21;
							num15 -= num21;
							num21 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value = num15;
							num21 -= num15;
							num15 = 0.0;
						}
					}
					if (num21 > 0.0 && num3 > 0.0)
					{
						if (num3 >= num21)
						{
							sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = num21;
							num3 -= num21;
							num21 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = num3;
							num21 -= num3;
							num3 = 0.0;
						}
					}
					if (num21 > 0.0 && num > 0.0)
					{
						if (num >= num21)
						{
							sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = num21;
							num -= num21;
							num21 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = num;
							num21 -= num;
							num = 0.0;
						}
					}
					if (num21 > 0.0 && num11 > 0.0)
					{
						if (num11 >= num21)
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = num21;
							num11 -= num21;
							num21 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = num11;
							num21 -= num11;
							num11 = 0.0;
						}
					}
					if (num21 > 0.0 && num9 > 0.0)
					{
						if (num9 >= num21)
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = num21;
							num9 -= num21;
							num21 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = num9;
							num21 -= num9;
							num9 = 0.0;
						}
					}
					if (num21 > 0.0 && num13 > 0.0)
					{
						if (num13 >= num21)
						{
							sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = num21;
							num13 -= num21;
							num21 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = num13;
							num21 -= num13;
							num13 = 0.0;
						}
					}
					if (num21 > 0.0 && num33 > 0.0)
					{
						if (num33 >= num21)
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 6].Value = num21;
							num33 -= num21;
							num21 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 6].Value = num33;
							num21 -= num33;
							num33 = 0.0;
						}
					}
				}
				if (num25 > 0.0)
				{
					if (num15 > 0.0)
					{
						if (num15 >= num25)
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = num25;
							num15 -= num25;
							num25 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = num15;
							num25 -= num15;
							num15 = 0.0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = 0;
					}
					if (num11 > 0.0)
					{
						if (num11 >= num25)
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = num25;
							num11 -= num25;
							num25 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = num11;
							num25 -= num11;
							num11 = 0.0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = 0;
					}
					if (num33 > 0.0)
					{
						if (num33 >= num25)
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = num25;
							num33 -= num25;
							num25 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = num33;
							num25 -= num33;
							num33 = 0.0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = 0;
					}
				}
				if (num29 > 0.0)
				{
					if (num11 > 0.0)
					{
						if (num11 >= num29)
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = num29;
							num11 -= num29;
							num29 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = num11;
							num29 -= num11;
							num11 = 0.0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = 0;
					}
					if (num9 > 0.0)
					{
						if (num9 >= num29)
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = num29;
							num9 -= num29;
							num29 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = num9;
							num29 -= num9;
							num9 = 0.0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = 0;
					}
					if (num33 > 0.0)
					{
						if (num33 >= num29)
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = num29;
							num33 -= num29;
							num29 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = num33;
							num29 -= num33;
							num33 = 0.0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = 0;
					}
				}
				if (num27 > 0.0)
				{
					if (num15 > 0.0)
					{
						if (num15 >= num27)
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = num27;
							num15 -= num27;
							num27 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = num15;
							num27 -= num15;
							num15 = 0.0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = 0;
					}
					if (num9 > 0.0)
					{
						if (num9 >= num27)
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = num27;
							num9 -= num27;
							num27 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = num9;
							num27 -= num9;
							num9 = 0.0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = 0;
					}
					if (num33 > 0.0)
					{
						if (num33 >= num27)
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = num27;
							num33 -= num27;
							num27 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = num33;
							num27 -= num33;
							num33 = 0.0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = 0;
					}
				}
				if (num31 > 0.0)
				{
					if (num15 > 0.0)
					{
						if (num15 >= num31)
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = num31;
							num15 -= num31;
							num31 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = num15;
							num31 -= num15;
							num15 = 0.0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = 0;
					}
					if (num11 > 0.0)
					{
						if (num11 >= num31)
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = num31;
							num11 -= num31;
							num31 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = num11;
							num31 -= num11;
							num11 = 0.0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = 0;
					}
					if (num9 > 0.0)
					{
						if (num9 >= num31)
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = num31;
							num9 -= num31;
							num31 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = num9;
							num31 -= num9;
							num9 = 0.0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = 0;
					}
				}
				if (num23 > 0.0)
				{
					if (num5 >= num23)
					{
						sprCGSetOffLOsses_Sheet1.Cells[3, 7].Value = num23;
						num5 -= num23;
						num23 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[3, 7].Value = num5;
						num23 -= num5;
						num5 = 0.0;
					}
					if (num3 >= num23)
					{
						sprCGSetOffLOsses_Sheet1.Cells[2, 7].Value = num23;
						num3 -= num23;
						num23 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[2, 7].Value = num3;
						num23 -= num3;
						num3 = 0.0;
					}
					if (num15 >= num23)
					{
						sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value = num23;
						num15 -= num23;
						num23 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value = num15;
						num23 -= num15;
						num15 = 0.0;
					}
					if (num >= num23)
					{
						sprCGSetOffLOsses_Sheet1.Cells[1, 7].Value = num23;
						num -= num23;
						num23 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[1, 7].Value = num;
						num23 -= num;
						num = 0.0;
					}
					if (num11 >= num23)
					{
						sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = num23;
						num11 -= num23;
						num23 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = num11;
						num23 -= num11;
						num11 = 0.0;
					}
					if (num9 >= num23)
					{
						sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = num23;
						num9 -= num23;
						num23 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = num9;
						num23 -= num9;
						num9 = 0.0;
					}
					if (num7 >= num23)
					{
						sprCGSetOffLOsses_Sheet1.Cells[4, 7].Value = num23;
						num7 -= num23;
						num23 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[4, 7].Value = num7;
						num23 -= num7;
						num7 = 0.0;
					}
					if (num33 >= num23)
					{
						sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value = num23;
						num33 -= num23;
						num23 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value = num33;
						num23 -= num33;
						num33 = 0.0;
					}
				}
			}
			else
			{
				if (num39 > 0.0)
				{
					if (num3 > 0.0)
					{
						if (num3 >= num39)
						{
							sprCGSetOffLOsses_Sheet1.Cells[2, 5].Value = num39;
							num3 -= num39;
							num39 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[2, 5].Value = num3;
							num39 -= num3;
							num3 = 0.0;
						}
					}
					if (num15 > 0.0)
					{
						if (num15 >= num39)
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value = num39;
							num15 -= num39;
							num39 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value = num15;
							num39 -= num15;
							num15 = 0.0;
						}
					}
					if (num > 0.0)
					{
						if (num >= num39)
						{
							sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = num39;
							num -= num39;
							num39 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = num;
							num39 -= num;
							num = 0.0;
						}
					}
					if (num11 > 0.0)
					{
						if (num11 >= num39)
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = num39;
							num11 -= num39;
							num39 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = num11;
							num39 -= num11;
							num11 = 0.0;
						}
					}
					if (num9 > 0.0)
					{
						if (num9 >= num39)
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = num39;
							num9 -= num39;
							num39 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = num9;
							num39 -= num9;
							num9 = 0.0;
						}
					}
					if (num7 > 0.0)
					{
						if (num7 >= num39)
						{
							sprCGSetOffLOsses_Sheet1.Cells[3, 5].Value = num39;
							num7 -= num39;
							num39 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[3, 5].Value = num7;
							num39 -= num7;
							num7 = 0.0;
						}
					}
					if (num13 > 0.0)
					{
						if (num13 >= num39)
						{
							sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = num39;
							num13 -= num39;
							num39 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = num13;
							num39 -= num13;
							num13 = 0.0;
						}
					}
					if (num33 > 0.0)
					{
						if (num33 >= num39)
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value = num39;
							num33 -= num39;
							num39 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value = num33;
							num39 -= num33;
							num33 = 0.0;
						}
					}
				}
				if (num19 > 0.0)
				{
					if (num5 > 0.0)
					{
						if (num5 >= num19)
						{
							sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = num19;
							num5 -= num19;
							num19 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = num5;
							num19 -= num5;
							num5 = 0.0;
						}
					}
					if (num19 > 0.0 && num15 > 0.0)
					{
						if (num15 >= num19)
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value = num19;
							num15 -= num19;
							num19 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value = num15;
							num19 -= num15;
							num15 = 0.0;
						}
					}
					if (num > 0.0)
					{
						if (num >= num19)
						{
							sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = num19;
							num -= num19;
							num19 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = num;
							num19 -= num;
							num = 0.0;
						}
					}
					if (num19 > 0.0 && num11 > 0.0)
					{
						if (num11 >= num19)
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = num19;
							num11 -= num19;
							num19 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = num11;
							num19 -= num11;
							num11 = 0.0;
						}
					}
					if (num19 > 0.0 && num9 > 0.0)
					{
						if (num9 >= num19)
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = num19;
							num9 -= num19;
							num19 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = num9;
							num19 -= num9;
							num9 = 0.0;
						}
					}
					if (num7 > 0.0)
					{
						if (num7 >= num19)
						{
							sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = num19;
							num7 -= num19;
							num19 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = num7;
							num19 -= num7;
							num7 = 0.0;
						}
					}
					if (num13 > 0.0)
					{
						if (num13 >= num19)
						{
							sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = num19;
							num13 -= num19;
							num19 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = num13;
							num19 -= num13;
							num13 = 0.0;
						}
					}
					if (num19 > 0.0 && num33 > 0.0)
					{
						if (num33 >= num19)
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value = num19;
							num33 -= num19;
							num19 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value = num33;
							num19 -= num33;
							num33 = 0.0;
						}
					}
				}
				if (num17 > 0.0)
				{
					if (num5 > 0.0)
					{
						if (num5 >= num17)
						{
							sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = num17;
							num5 -= num17;
							num17 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = num5;
							num17 -= num5;
							num5 = 0.0;
						}
					}
					if (num3 > 0.0)
					{
						if (num3 >= num17)
						{
							sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = num17;
							num3 -= num17;
							num17 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = num3;
							num17 -= num3;
							num3 = 0.0;
						}
					}
					if (num17 > 0.0 && num15 > 0.0)
					{
						if (num15 >= num17)
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value = num17;
							num15 -= num17;
							num17 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value = num15;
							num17 -= num15;
							num15 = 0.0;
						}
					}
					if (num17 > 0.0 && num11 > 0.0)
					{
						if (num11 >= num17)
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = num17;
							num11 -= num17;
							num17 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = num11;
							num17 -= num11;
							num11 = 0.0;
						}
					}
					if (num17 > 0.0 && num9 > 0.0)
					{
						if (num9 >= num17)
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = num17;
							num9 -= num17;
							num17 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = num9;
							num17 -= num9;
							num9 = 0.0;
						}
					}
					if (num7 > 0.0)
					{
						if (num7 >= num17)
						{
							sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = num17;
							num7 -= num17;
							num17 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = num7;
							num17 -= num7;
							num7 = 0.0;
						}
					}
					if (num13 > 0.0)
					{
						if (num13 >= num17)
						{
							sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = num17;
							num13 -= num17;
							num17 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = num13;
							num17 -= num13;
							num13 = 0.0;
						}
					}
					if (num17 > 0.0 && num33 > 0.0)
					{
						if (num33 >= num17)
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value = num17;
							num33 -= num17;
							num17 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value = num33;
							num17 -= num33;
							num33 = 0.0;
						}
					}
				}
				if (num21 > 0.0)
				{
					if (num21 > 0.0 && num5 > 0.0)
					{
						if (num5 >= num21)
						{
							sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = num21;
							num5 -= num21;
							num21 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = num5;
							num21 -= num5;
							num5 = 0.0;
						}
					}
					if (num21 > 0.0 && num15 > 0.0)
					{
						if (num15 >= num21)
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value = num21;
							num15 -= num21;
							num21 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value = num15;
							num21 -= num15;
							num15 = 0.0;
						}
					}
					if (num21 > 0.0 && num3 > 0.0)
					{
						if (num3 >= num21)
						{
							sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = num21;
							num3 -= num21;
							num21 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = num3;
							num21 -= num3;
							num3 = 0.0;
						}
					}
					if (num21 > 0.0 && num > 0.0)
					{
						if (num >= num21)
						{
							sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = num21;
							num -= num21;
							num21 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = num;
							num21 -= num;
							num = 0.0;
						}
					}
					if (num21 > 0.0 && num11 > 0.0)
					{
						if (num11 >= num21)
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = num21;
							num11 -= num21;
							num21 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = num11;
							num21 -= num11;
							num11 = 0.0;
						}
					}
					if (num21 > 0.0 && num9 > 0.0)
					{
						if (num9 >= num21)
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = num21;
							num9 -= num21;
							num21 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = num9;
							num21 -= num9;
							num9 = 0.0;
						}
					}
					if (num21 > 0.0 && num13 > 0.0)
					{
						if (num13 >= num21)
						{
							sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = num21;
							num13 -= num21;
							num21 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = num13;
							num21 -= num13;
							num13 = 0.0;
						}
					}
					if (num21 > 0.0 && num33 > 0.0)
					{
						if (num33 >= num21)
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 6].Value = num21;
							num33 -= num21;
							num21 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 6].Value = num33;
							num21 -= num33;
							num33 = 0.0;
						}
					}
				}
				if (num25 > 0.0)
				{
					if (num15 > 0.0)
					{
						if (num15 >= num25)
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = num25;
							num15 -= num25;
							num25 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = num15;
							num25 -= num15;
							num15 = 0.0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = 0;
					}
					if (num11 > 0.0)
					{
						if (num11 >= num25)
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = num25;
							num11 -= num25;
							num25 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = num11;
							num25 -= num11;
							num11 = 0.0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = 0;
					}
					if (num33 > 0.0)
					{
						if (num33 >= num25)
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = num25;
							num33 -= num25;
							num25 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = num33;
							num25 -= num33;
							num33 = 0.0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = 0;
					}
				}
				if (num29 > 0.0)
				{
					if (num11 > 0.0)
					{
						if (num11 >= num29)
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = num29;
							num11 -= num29;
							num29 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = num11;
							num29 -= num11;
							num11 = 0.0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = 0;
					}
					if (num9 > 0.0)
					{
						if (num9 >= num29)
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = num29;
							num9 -= num29;
							num29 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = num9;
							num29 -= num9;
							num9 = 0.0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = 0;
					}
					if (num33 > 0.0)
					{
						if (num33 >= num29)
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = num29;
							num33 -= num29;
							num29 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = num33;
							num29 -= num33;
							num33 = 0.0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = 0;
					}
				}
				if (num27 > 0.0)
				{
					if (num15 > 0.0)
					{
						if (num15 >= num27)
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = num27;
							num15 -= num27;
							num27 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = num15;
							num27 -= num15;
							num15 = 0.0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = 0;
					}
					if (num9 > 0.0)
					{
						if (num9 >= num27)
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = num27;
							num9 -= num27;
							num27 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = num9;
							num27 -= num9;
							num9 = 0.0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = 0;
					}
					if (num33 > 0.0)
					{
						if (num33 >= num27)
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = num27;
							num33 -= num27;
							num27 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = num33;
							num27 -= num33;
							num33 = 0.0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = 0;
					}
				}
				if (num31 > 0.0)
				{
					if (num15 > 0.0)
					{
						if (num15 >= num31)
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = num31;
							num15 -= num31;
							num31 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = num15;
							num31 -= num15;
							num15 = 0.0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = 0;
					}
					if (num11 > 0.0)
					{
						if (num11 >= num31)
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = num31;
							num11 -= num31;
							num31 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = num11;
							num31 -= num11;
							num11 = 0.0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = 0;
					}
					if (num9 > 0.0)
					{
						if (num9 >= num31)
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = num31;
							num9 -= num31;
							num31 = 0.0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = num9;
							num31 -= num9;
							num9 = 0.0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = 0;
					}
				}
				if (num23 > 0.0)
				{
					if (num5 >= num23)
					{
						sprCGSetOffLOsses_Sheet1.Cells[3, 7].Value = num23;
						num5 -= num23;
						num23 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[3, 7].Value = num5;
						num23 -= num5;
						num5 = 0.0;
					}
					if (num3 >= num23)
					{
						sprCGSetOffLOsses_Sheet1.Cells[2, 7].Value = num23;
						num3 -= num23;
						num23 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[2, 7].Value = num3;
						num23 -= num3;
						num3 = 0.0;
					}
					if (num15 >= num23)
					{
						sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value = num23;
						num15 -= num23;
						num23 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value = num15;
						num23 -= num15;
						num15 = 0.0;
					}
					if (num >= num23)
					{
						sprCGSetOffLOsses_Sheet1.Cells[1, 7].Value = num23;
						num -= num23;
						num23 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[1, 7].Value = num;
						num23 -= num;
						num = 0.0;
					}
					if (num11 >= num23)
					{
						sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = num23;
						num11 -= num23;
						num23 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = num11;
						num23 -= num11;
						num11 = 0.0;
					}
					if (num9 >= num23)
					{
						sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = num23;
						num9 -= num23;
						num23 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = num9;
						num23 -= num9;
						num9 = 0.0;
					}
					if (num7 >= num23)
					{
						sprCGSetOffLOsses_Sheet1.Cells[4, 7].Value = num23;
						num7 -= num23;
						num23 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[4, 7].Value = num7;
						num23 -= num7;
						num7 = 0.0;
					}
					if (num33 >= num23)
					{
						sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value = num23;
						num33 -= num23;
						num23 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value = num33;
						num23 -= num33;
						num33 = 0.0;
					}
				}
			}
			sprCurrYearSetoff_Sheet1.Cells[6, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value);
			txtSTCG15Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value));
			sprCurrYearSetoff_Sheet1.Cells[16, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value);
			txtSTCG20Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value));
			sprCurrYearSetoff_Sheet1.Cells[7, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value);
			txtSTCG30Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value));
			sprCurrYearSetoff_Sheet1.Cells[8, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value);
			txtSTCGAppRate.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value));
			sprCurrYearSetoff_Sheet1.Cells[9, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 12].Value);
			txtSTCGDTAARate.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 12].Value));
			sprCurrYearSetoff_Sheet1.Cells[10, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value);
			txtLTCG10Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value));
			sprCurrYearSetoff_Sheet1.Cells[17, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value);
			txtLTCG125Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value));
			sprCurrYearSetoff_Sheet1.Cells[11, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value);
			txtLTCG20Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value));
			sprCurrYearSetoff_Sheet1.Cells[12, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 12].Value);
			txtLTCGDTAARate.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 12].Value));
		}
	}
}
