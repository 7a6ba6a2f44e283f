using System.Data;
using System.Drawing;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using DrawingPoint = System.Drawing.Point;
namespace ElveTra
{
	public partial class frmITR2_25 : System.Windows.Forms.Form
	{
		private void CGSetOff()
		{
			double stcg15;
			double stcg20;
			double stcg30;
			double stcgAppRate;
			double stcgDtaa;
			double ltcg10;
			double ltcg125;
			double ltcg20;
			double ltcgDtaa;
			double lossStcg15;
			double lossStcg20;
			double lossStcg30;
			double lossStcgAppRate;
			double lossStcgDtaa;
			double lossLtcg10;
			double lossLtcg125;
			double lossLtcg20;
			double lossLtcgDtaa;

			lossStcg15 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 3].Value);
			lossStcg20 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 4].Value);
			lossStcg30 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 5].Value);
			lossStcgAppRate = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 6].Value);
			lossStcgDtaa = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 7].Value);
			lossLtcg10 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 8].Value);
			lossLtcg125 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 9].Value);
			lossLtcg20 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 10].Value);
			lossLtcgDtaa = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 11].Value);
			int Ix;
			var loopTo = 9;
			for (Ix = 1; Ix <= loopTo; Ix++)
			{
				sprCGSetOffLOsses_Sheet1.Cells[Ix, 3].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[Ix, 4].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[Ix, 5].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[Ix, 7].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[Ix, 8].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[Ix, 9].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[Ix, 10].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[Ix, 11].Text = "";
			}

			stcg15 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value);
			stcg20 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value);
			stcg30 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value);
			stcgAppRate = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value);
			stcgDtaa = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[5, 12].Value);
			ltcg10 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value);
			ltcg125 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value);
			ltcg20 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value);
			ltcgDtaa = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[9, 12].Value);
			string str_STCGApp;
			if (TPITRMod1.dtOption.Select("KeyName ='STCGApp'").Length > 0)
			{
				str_STCGApp = TPITRMod1.dtOption.Select("KeyName ='STCGApp'")[0]["KeyValue"].ToString();
			}
			else
			{
				str_STCGApp = "False";
			}

			if (Conversions.ToBoolean(str_STCGApp))
			{
				if (lossStcg30 > 0d)
				{
					if (stcgAppRate > 0d)
					{
						if (stcgAppRate >= lossStcg30)
						{
							sprCGSetOffLOsses_Sheet1.Cells[3, 5].Value = lossStcg30;
							stcgAppRate = stcgAppRate - lossStcg30;
							lossStcg30 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[3, 5].Value = stcgAppRate;
							lossStcg30 = lossStcg30 - stcgAppRate;
							stcgAppRate = 0;
						}
					}

					if (stcg20 > 0d)
					{
						if (stcg20 >= lossStcg30)
						{
							sprCGSetOffLOsses_Sheet1.Cells[2, 5].Value = lossStcg30;
							stcg20 = stcg20 - lossStcg30;
							lossStcg30 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[2, 5].Value = stcg20;
							lossStcg30 = lossStcg30 - stcg20;
							stcg20 = 0;
						}
					}

					if (ltcg20 > 0d)
					{
						if (ltcg20 >= lossStcg30)
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value = lossStcg30;
							ltcg20 = ltcg20 - lossStcg30;
							lossStcg30 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value = ltcg20;
							lossStcg30 = lossStcg30 - ltcg20;
							ltcg20 = 0;
						}
					}

					if (stcg15 > 0d)
					{
						if (stcg15 >= lossStcg30)
						{
							sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = lossStcg30;
							stcg15 = stcg15 - lossStcg30;
							lossStcg30 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = stcg15;
							lossStcg30 = lossStcg30 - stcg15;
							stcg15 = 0;
						}
					}

					if (ltcg125 > 0d)
					{
						if (ltcg125 >= lossStcg30)
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = lossStcg30;
							ltcg125 = ltcg125 - lossStcg30;
							lossStcg30 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = ltcg125;
							lossStcg30 = lossStcg30 - ltcg125;
							ltcg125 = 0;
						}
					}

					if (ltcg10 > 0d)
					{
						if (ltcg10 >= lossStcg30)
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = lossStcg30;
							ltcg10 = ltcg10 - lossStcg30;
							lossStcg30 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = ltcg10;
							lossStcg30 = lossStcg30 - ltcg10;
							ltcg10 = 0;
						}
					}

					if (stcgDtaa > 0d)
					{
						if (stcgDtaa >= lossStcg30)
						{
							sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = lossStcg30;
							stcgDtaa = stcgDtaa - lossStcg30;
							lossStcg30 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = stcgDtaa;
							lossStcg30 = lossStcg30 - stcgDtaa;
							stcgDtaa = 0;
						}
					}

					if (ltcgDtaa > 0d)
					{
						if (ltcgDtaa >= lossStcg30)
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value = lossStcg30;
							ltcgDtaa = ltcgDtaa - lossStcg30;
							lossStcg30 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value = ltcgDtaa;
							lossStcg30 = lossStcg30 - ltcgDtaa;
							ltcgDtaa = 0;
						}
					}
				}

				if (lossStcg20 > 0d)
				{
					if (stcg30 > 0d)
					{
						if (stcg30 >= lossStcg20)
						{
							sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = lossStcg20;
							stcg30 = stcg30 - lossStcg20;
							lossStcg20 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = stcg30;
							lossStcg20 = lossStcg20 - stcg30;
							stcg30 = 0;
						}
					}

					if (stcgAppRate > 0d)
					{
						if (stcgAppRate >= lossStcg20)
						{
							sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = lossStcg20;
							stcgAppRate = stcgAppRate - lossStcg20;
							lossStcg20 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = stcgAppRate;
							lossStcg20 = lossStcg20 - stcgAppRate;
							stcgAppRate = 0;
						}
					}

					if (lossStcg20 > 0d && ltcg20 > 0d)
					{
						if (ltcg20 >= lossStcg20)
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value = lossStcg20;
							ltcg20 = ltcg20 - lossStcg20;
							lossStcg20 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value = ltcg20;
							lossStcg20 = lossStcg20 - ltcg20;
							ltcg20 = 0;
						}
					}

					if (stcg15 > 0d)
					{
						if (stcg15 >= lossStcg20)
						{
							sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = lossStcg20;
							stcg15 = stcg15 - lossStcg20;
							lossStcg20 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = stcg15;
							lossStcg20 = lossStcg20 - stcg15;
							stcg15 = 0;
						}
					}

					if (lossStcg20 > 0d && ltcg125 > 0d)
					{
						if (ltcg125 >= lossStcg20)
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = lossStcg20;
							ltcg125 = ltcg125 - lossStcg20;
							lossStcg20 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = ltcg125;
							lossStcg20 = lossStcg20 - ltcg125;
							ltcg125 = 0;
						}
					}

					if (lossStcg20 > 0d && ltcg10 > 0d)
					{
						if (ltcg10 >= lossStcg20)
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = lossStcg20;
							ltcg10 = ltcg10 - lossStcg20;
							lossStcg20 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = ltcg10;
							lossStcg20 = lossStcg20 - ltcg10;
							ltcg10 = 0;
						}
					}

					if (stcgDtaa > 0d)
					{
						if (stcgDtaa >= lossStcg20)
						{
							sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = lossStcg20;
							stcgDtaa = stcgDtaa - lossStcg20;
							lossStcg20 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = stcgDtaa;
							lossStcg20 = lossStcg20 - stcgDtaa;
							stcgDtaa = 0;
						}
					}

					if (lossStcg20 > 0d && ltcgDtaa > 0d)
					{
						if (ltcgDtaa >= lossStcg20)
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value = lossStcg20;
							ltcgDtaa = ltcgDtaa - lossStcg20;
							lossStcg20 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value = ltcgDtaa;
							lossStcg20 = lossStcg20 - ltcgDtaa;
							ltcgDtaa = 0;
						}
					}
				}

				if (lossStcg15 > 0d)
				{
					if (stcg30 > 0d)
					{
						if (stcg30 >= lossStcg15)
						{
							sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = lossStcg15;
							stcg30 = stcg30 - lossStcg15;
							lossStcg15 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = stcg30;
							lossStcg15 = lossStcg15 - stcg30;
							stcg30 = 0;
						}
					}

					if (stcgAppRate > 0d)
					{
						if (stcgAppRate >= lossStcg15)
						{
							sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = lossStcg15;
							stcgAppRate = stcgAppRate - lossStcg15;
							lossStcg15 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = stcgAppRate;
							lossStcg15 = lossStcg15 - stcgAppRate;
							stcgAppRate = 0;
						}
					}

					if (stcg20 > 0d)
					{
						if (stcg20 >= lossStcg15)
						{
							sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = lossStcg15;
							stcg20 = stcg20 - lossStcg15;
							lossStcg15 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = stcg20;
							lossStcg15 = lossStcg15 - stcg20;
							stcg20 = 0;
						}
					}

					if (lossStcg15 > 0d && ltcg20 > 0d)
					{
						if (ltcg20 >= lossStcg15)
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value = lossStcg15;
							ltcg20 = ltcg20 - lossStcg15;
							lossStcg15 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value = ltcg20;
							lossStcg15 = lossStcg15 - ltcg20;
							ltcg20 = 0;
						}
					}

					if (lossStcg15 > 0d && ltcg125 > 0d)
					{
						if (ltcg125 >= lossStcg15)
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = lossStcg15;
							ltcg125 = ltcg125 - lossStcg15;
							lossStcg15 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = ltcg125;
							lossStcg15 = lossStcg15 - ltcg125;
							ltcg125 = 0;
						}
					}

					if (lossStcg15 > 0d && ltcg10 > 0d)
					{
						if (ltcg10 >= lossStcg15)
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = lossStcg15;
							ltcg10 = ltcg10 - lossStcg15;
							lossStcg15 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = ltcg10;
							lossStcg15 = lossStcg15 - ltcg10;
							ltcg10 = 0;
						}
					}

					if (stcgDtaa > 0d)
					{
						if (stcgDtaa >= lossStcg15)
						{
							sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = lossStcg15;
							stcgDtaa = stcgDtaa - lossStcg15;
							lossStcg15 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = stcgDtaa;
							lossStcg15 = lossStcg15 - stcgDtaa;
							stcgDtaa = 0;
						}
					}

					if (lossStcg15 > 0d && ltcgDtaa > 0d)
					{
						if (ltcgDtaa >= lossStcg15)
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value = lossStcg15;
							ltcgDtaa = ltcgDtaa - lossStcg15;
							lossStcg15 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value = ltcgDtaa;
							lossStcg15 = lossStcg15 - ltcgDtaa;
							ltcgDtaa = 0;
						}
					}
				}

				if (lossStcgAppRate > 0d)
				{
					if (lossStcgAppRate > 0d && stcg30 > 0d)
					{
						if (stcg30 >= lossStcgAppRate)
						{
							sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = lossStcgAppRate;
							stcg30 = stcg30 - lossStcgAppRate;
							lossStcgAppRate = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = stcg30;
							lossStcgAppRate = lossStcgAppRate - stcg30;
							stcg30 = 0;
						}
					}

					if (lossStcgAppRate > 0d && ltcg20 > 0d)
					{
						if (ltcg20 >= lossStcgAppRate)
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value = lossStcgAppRate;
							ltcg20 = ltcg20 - lossStcgAppRate;
							lossStcgAppRate = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value = ltcg20;
							lossStcgAppRate = lossStcgAppRate - ltcg20;
							ltcg20 = 0;
						}
					}

					if (lossStcgAppRate > 0d && stcg20 > 0d)
					{
						if (stcg20 >= lossStcgAppRate)
						{
							sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = lossStcgAppRate;
							stcg20 = stcg20 - lossStcgAppRate;
							lossStcgAppRate = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = stcg20;
							lossStcgAppRate = lossStcgAppRate - stcg20;
							stcg20 = 0;
						}
					}

					if (lossStcgAppRate > 0d && stcg15 > 0d)
					{
						if (stcg15 >= lossStcgAppRate)
						{
							sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = lossStcgAppRate;
							stcg15 = stcg15 - lossStcgAppRate;
							lossStcgAppRate = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = stcg15;
							lossStcgAppRate = lossStcgAppRate - stcg15;
							stcg15 = 0;
						}
					}

					if (lossStcgAppRate > 0d && ltcg125 > 0d)
					{
						if (ltcg125 >= lossStcgAppRate)
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = lossStcgAppRate;
							ltcg125 = ltcg125 - lossStcgAppRate;
							lossStcgAppRate = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = ltcg125;
							lossStcgAppRate = lossStcgAppRate - ltcg125;
							ltcg125 = 0;
						}
					}

					if (lossStcgAppRate > 0d && ltcg10 > 0d)
					{
						if (ltcg10 >= lossStcgAppRate)
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = lossStcgAppRate;
							ltcg10 = ltcg10 - lossStcgAppRate;
							lossStcgAppRate = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = ltcg10;
							lossStcgAppRate = lossStcgAppRate - ltcg10;
							ltcg10 = 0;
						}
					}

					if (lossStcgAppRate > 0d && stcgDtaa > 0d)
					{
						if (stcgDtaa >= lossStcgAppRate)
						{
							sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = lossStcgAppRate;
							stcgDtaa = stcgDtaa - lossStcgAppRate;
							lossStcgAppRate = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = stcgDtaa;
							lossStcgAppRate = lossStcgAppRate - stcgDtaa;
							stcgDtaa = 0;
						}
					}

					if (lossStcgAppRate > 0d && ltcgDtaa > 0d)
					{
						if (ltcgDtaa >= lossStcgAppRate)
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 6].Value = lossStcgAppRate;
							ltcgDtaa = ltcgDtaa - lossStcgAppRate;
							lossStcgAppRate = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 6].Value = ltcgDtaa;
							lossStcgAppRate = lossStcgAppRate - ltcgDtaa;
							ltcgDtaa = 0;
						}
					}
				}

				if (lossLtcg10 > 0d)
				{
					if (ltcg20 > 0d)
					{
						if (ltcg20 >= lossLtcg10)
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = lossLtcg10;
							ltcg20 = ltcg20 - lossLtcg10;
							lossLtcg10 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = ltcg20;
							lossLtcg10 = lossLtcg10 - ltcg20;
							ltcg20 = 0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = 0;
					}

					if (ltcg125 > 0d)
					{
						if (ltcg125 >= lossLtcg10)
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = lossLtcg10;
							ltcg125 = ltcg125 - lossLtcg10;
							lossLtcg10 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = ltcg125;
							lossLtcg10 = lossLtcg10 - ltcg125;
							ltcg125 = 0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = 0;
					}

					if (ltcgDtaa > 0d)
					{
						if (ltcgDtaa >= lossLtcg10)
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = lossLtcg10;
							ltcgDtaa = ltcgDtaa - lossLtcg10;
							lossLtcg10 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = ltcgDtaa;
							lossLtcg10 = lossLtcg10 - ltcgDtaa;
							ltcgDtaa = 0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = 0;
					}
				}

				if (lossLtcg20 > 0d)
				{
					if (ltcg125 > 0d)
					{
						if (ltcg125 >= lossLtcg20)
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = lossLtcg20;
							ltcg125 = ltcg125 - lossLtcg20;
							lossLtcg20 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = ltcg125;
							lossLtcg20 = lossLtcg20 - ltcg125;
							ltcg125 = 0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = 0;
					}

					if (ltcg10 > 0d)
					{
						if (ltcg10 >= lossLtcg20)
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = lossLtcg20;
							ltcg10 = ltcg10 - lossLtcg20;
							lossLtcg20 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = ltcg10;
							lossLtcg20 = lossLtcg20 - ltcg10;
							ltcg10 = 0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = 0;
					}

					if (ltcgDtaa > 0d)
					{
						if (ltcgDtaa >= lossLtcg20)
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = lossLtcg20;
							ltcgDtaa = ltcgDtaa - lossLtcg20;
							lossLtcg20 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = ltcgDtaa;
							lossLtcg20 = lossLtcg20 - ltcgDtaa;
							ltcgDtaa = 0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = 0;
					}
				}

				if (lossLtcg125 > 0d)
				{
					if (ltcg20 > 0d)
					{
						if (ltcg20 >= lossLtcg125)
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = lossLtcg125;
							ltcg20 = ltcg20 - lossLtcg125;
							lossLtcg125 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = ltcg20;
							lossLtcg125 = lossLtcg125 - ltcg20;
							ltcg20 = 0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = 0;
					}

					if (ltcg10 > 0d)
					{
						if (ltcg10 >= lossLtcg125)
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = lossLtcg125;
							ltcg10 = ltcg10 - lossLtcg125;
							lossLtcg125 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = ltcg10;
							lossLtcg125 = lossLtcg125 - ltcg10;
							ltcg10 = 0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = 0;
					}

					if (ltcgDtaa > 0d)
					{
						if (ltcgDtaa >= lossLtcg125)
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = lossLtcg125;
							ltcgDtaa = ltcgDtaa - lossLtcg125;
							lossLtcg125 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = ltcgDtaa;
							lossLtcg125 = lossLtcg125 - ltcgDtaa;
							ltcgDtaa = 0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = 0;
					}
				}

				if (lossLtcgDtaa > 0d)
				{
					if (ltcg20 > 0d)
					{
						if (ltcg20 >= lossLtcgDtaa)
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = lossLtcgDtaa;
							ltcg20 = ltcg20 - lossLtcgDtaa;
							lossLtcgDtaa = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = ltcg20;
							lossLtcgDtaa = lossLtcgDtaa - ltcg20;
							ltcg20 = 0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = 0;
					}

					if (ltcg125 > 0d)
					{
						if (ltcg125 >= lossLtcgDtaa)
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = lossLtcgDtaa;
							ltcg125 = ltcg125 - lossLtcgDtaa;
							lossLtcgDtaa = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = ltcg125;
							lossLtcgDtaa = lossLtcgDtaa - ltcg125;
							ltcg125 = 0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = 0;
					}

					if (ltcg10 > 0d)
					{
						if (ltcg10 >= lossLtcgDtaa)
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = lossLtcgDtaa;
							ltcg10 = ltcg10 - lossLtcgDtaa;
							lossLtcgDtaa = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = ltcg10;
							lossLtcgDtaa = lossLtcgDtaa - ltcg10;
							ltcg10 = 0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = 0;
					}

				}

				if (lossStcgDtaa > 0d)
				{
					if (stcg30 >= lossStcgDtaa)
					{
						sprCGSetOffLOsses_Sheet1.Cells[3, 7].Value = lossStcgDtaa;
						stcg30 = stcg30 - lossStcgDtaa;
						lossStcgDtaa = 0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[3, 7].Value = stcg30;
						lossStcgDtaa = lossStcgDtaa - stcg30;
						stcg30 = 0;
					}

					if (stcg20 >= lossStcgDtaa)
					{
						sprCGSetOffLOsses_Sheet1.Cells[2, 7].Value = lossStcgDtaa;
						stcg20 = stcg20 - lossStcgDtaa;
						lossStcgDtaa = 0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[2, 7].Value = stcg20;
						lossStcgDtaa = lossStcgDtaa - stcg20;
						stcg20 = 0;
					}

					if (ltcg20 >= lossStcgDtaa)
					{
						sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value = lossStcgDtaa;
						ltcg20 = ltcg20 - lossStcgDtaa;
						lossStcgDtaa = 0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value = ltcg20;
						lossStcgDtaa = lossStcgDtaa - ltcg20;
						ltcg20 = 0;
					}

					if (stcg15 >= lossStcgDtaa)
					{
						sprCGSetOffLOsses_Sheet1.Cells[1, 7].Value = lossStcgDtaa;
						stcg15 = stcg15 - lossStcgDtaa;
						lossStcgDtaa = 0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[1, 7].Value = stcg15;
						lossStcgDtaa = lossStcgDtaa - stcg15;
						stcg15 = 0;
					}

					if (ltcg125 >= lossStcgDtaa)
					{
						sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = lossStcgDtaa;
						ltcg125 = ltcg125 - lossStcgDtaa;
						lossStcgDtaa = 0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = ltcg125;
						lossStcgDtaa = lossStcgDtaa - ltcg125;
						ltcg125 = 0;
					}

					if (ltcg10 >= lossStcgDtaa)
					{
						sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = lossStcgDtaa;
						ltcg10 = ltcg10 - lossStcgDtaa;
						lossStcgDtaa = 0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = ltcg10;
						lossStcgDtaa = lossStcgDtaa - ltcg10;
						ltcg10 = 0;
					}

					if (stcgAppRate >= lossStcgDtaa)
					{
						sprCGSetOffLOsses_Sheet1.Cells[4, 7].Value = lossStcgDtaa;
						stcgAppRate = stcgAppRate - lossStcgDtaa;
						lossStcgDtaa = 0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[4, 7].Value = stcgAppRate;
						lossStcgDtaa = lossStcgDtaa - stcgAppRate;
						stcgAppRate = 0;
					}

					if (ltcgDtaa >= lossStcgDtaa)
					{
						sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value = lossStcgDtaa;
						ltcgDtaa = ltcgDtaa - lossStcgDtaa;
						lossStcgDtaa = 0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value = ltcgDtaa;
						lossStcgDtaa = lossStcgDtaa - ltcgDtaa;
						ltcgDtaa = 0;
					}
				}
			}
			else
			{
				if (lossStcg30 > 0d)
				{
					if (stcg20 > 0d)
					{
						if (stcg20 >= lossStcg30)
						{
							sprCGSetOffLOsses_Sheet1.Cells[2, 5].Value = lossStcg30;
							stcg20 = stcg20 - lossStcg30;
							lossStcg30 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[2, 5].Value = stcg20;
							lossStcg30 = lossStcg30 - stcg20;
							stcg20 = 0;
						}
					}

					if (ltcg20 > 0d)
					{
						if (ltcg20 >= lossStcg30)
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value = lossStcg30;
							ltcg20 = ltcg20 - lossStcg30;
							lossStcg30 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value = ltcg20;
							lossStcg30 = lossStcg30 - ltcg20;
							ltcg20 = 0;
						}
					}

					if (stcg15 > 0d)
					{
						if (stcg15 >= lossStcg30)
						{
							sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = lossStcg30;
							stcg15 = stcg15 - lossStcg30;
							lossStcg30 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = stcg15;
							lossStcg30 = lossStcg30 - stcg15;
							stcg15 = 0;
						}
					}

					if (ltcg125 > 0d)
					{
						if (ltcg125 >= lossStcg30)
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = lossStcg30;
							ltcg125 = ltcg125 - lossStcg30;
							lossStcg30 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = ltcg125;
							lossStcg30 = lossStcg30 - ltcg125;
							ltcg125 = 0;
						}
					}

					if (ltcg10 > 0d)
					{
						if (ltcg10 >= lossStcg30)
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = lossStcg30;
							ltcg10 = ltcg10 - lossStcg30;
							lossStcg30 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = ltcg10;
							lossStcg30 = lossStcg30 - ltcg10;
							ltcg10 = 0;
						}
					}

					if (stcgAppRate > 0d)
					{
						if (stcgAppRate >= lossStcg30)
						{
							sprCGSetOffLOsses_Sheet1.Cells[3, 5].Value = lossStcg30;
							stcgAppRate = stcgAppRate - lossStcg30;
							lossStcg30 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[3, 5].Value = stcgAppRate;
							lossStcg30 = lossStcg30 - stcgAppRate;
							stcgAppRate = 0;
						}
					}

					if (stcgDtaa > 0d)
					{
						if (stcgDtaa >= lossStcg30)
						{
							sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = lossStcg30;
							stcgDtaa = stcgDtaa - lossStcg30;
							lossStcg30 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = stcgDtaa;
							lossStcg30 = lossStcg30 - stcgDtaa;
							stcgDtaa = 0;
						}
					}

					if (ltcgDtaa > 0d)
					{
						if (ltcgDtaa >= lossStcg30)
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value = lossStcg30;
							ltcgDtaa = ltcgDtaa - lossStcg30;
							lossStcg30 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value = ltcgDtaa;
							lossStcg30 = lossStcg30 - ltcgDtaa;
							ltcgDtaa = 0;
						}
					}
				}

				if (lossStcg20 > 0d)
				{
					if (stcg30 > 0d)
					{
						if (stcg30 >= lossStcg20)
						{
							sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = lossStcg20;
							stcg30 = stcg30 - lossStcg20;
							lossStcg20 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = stcg30;
							lossStcg20 = lossStcg20 - stcg30;
							stcg30 = 0;
						}
					}

					if (lossStcg20 > 0d && ltcg20 > 0d)
					{
						if (ltcg20 >= lossStcg20)
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value = lossStcg20;
							ltcg20 = ltcg20 - lossStcg20;
							lossStcg20 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value = ltcg20;
							lossStcg20 = lossStcg20 - ltcg20;
							ltcg20 = 0;
						}
					}

					if (stcg15 > 0d)
					{
						if (stcg15 >= lossStcg20)
						{
							sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = lossStcg20;
							stcg15 = stcg15 - lossStcg20;
							lossStcg20 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = stcg15;
							lossStcg20 = lossStcg20 - stcg15;
							stcg15 = 0;
						}
					}

					if (lossStcg20 > 0d && ltcg125 > 0d)
					{
						if (ltcg125 >= lossStcg20)
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = lossStcg20;
							ltcg125 = ltcg125 - lossStcg20;
							lossStcg20 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = ltcg125;
							lossStcg20 = lossStcg20 - ltcg125;
							ltcg125 = 0;
						}
					}

					if (lossStcg20 > 0d && ltcg10 > 0d)
					{
						if (ltcg10 >= lossStcg20)
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = lossStcg20;
							ltcg10 = ltcg10 - lossStcg20;
							lossStcg20 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = ltcg10;
							lossStcg20 = lossStcg20 - ltcg10;
							ltcg10 = 0;
						}
					}

					if (stcgAppRate > 0d)
					{
						if (stcgAppRate >= lossStcg20)
						{
							sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = lossStcg20;
							stcgAppRate = stcgAppRate - lossStcg20;
							lossStcg20 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = stcgAppRate;
							lossStcg20 = lossStcg20 - stcgAppRate;
							stcgAppRate = 0;
						}
					}

					if (stcgDtaa > 0d)
					{
						if (stcgDtaa >= lossStcg20)
						{
							sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = lossStcg20;
							stcgDtaa = stcgDtaa - lossStcg20;
							lossStcg20 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = stcgDtaa;
							lossStcg20 = lossStcg20 - stcgDtaa;
							stcgDtaa = 0;
						}
					}

					if (lossStcg20 > 0d && ltcgDtaa > 0d)
					{
						if (ltcgDtaa >= lossStcg20)
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value = lossStcg20;
							ltcgDtaa = ltcgDtaa - lossStcg20;
							lossStcg20 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value = ltcgDtaa;
							lossStcg20 = lossStcg20 - ltcgDtaa;
							ltcgDtaa = 0;
						}
					}
				}

				if (lossStcg15 > 0d)
				{
					if (stcg30 > 0d)
					{
						if (stcg30 >= lossStcg15)
						{
							sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = lossStcg15;
							stcg30 = stcg30 - lossStcg15;
							lossStcg15 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = stcg30;
							lossStcg15 = lossStcg15 - stcg30;
							stcg30 = 0;
						}
					}

					if (stcg20 > 0d)
					{
						if (stcg20 >= lossStcg15)
						{
							sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = lossStcg15;
							stcg20 = stcg20 - lossStcg15;
							lossStcg15 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = stcg20;
							lossStcg15 = lossStcg15 - stcg20;
							stcg20 = 0;
						}
					}

					if (lossStcg15 > 0d && ltcg20 > 0d)
					{
						if (ltcg20 >= lossStcg15)
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value = lossStcg15;
							ltcg20 = ltcg20 - lossStcg15;
							lossStcg15 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value = ltcg20;
							lossStcg15 = lossStcg15 - ltcg20;
							ltcg20 = 0;
						}
					}

					if (lossStcg15 > 0d && ltcg125 > 0d)
					{
						if (ltcg125 >= lossStcg15)
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = lossStcg15;
							ltcg125 = ltcg125 - lossStcg15;
							lossStcg15 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = ltcg125;
							lossStcg15 = lossStcg15 - ltcg125;
							ltcg125 = 0;
						}
					}

					if (lossStcg15 > 0d && ltcg10 > 0d)
					{
						if (ltcg10 >= lossStcg15)
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = lossStcg15;
							ltcg10 = ltcg10 - lossStcg15;
							lossStcg15 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = ltcg10;
							lossStcg15 = lossStcg15 - ltcg10;
							ltcg10 = 0;
						}
					}

					if (stcgAppRate > 0d)
					{
						if (stcgAppRate >= lossStcg15)
						{
							sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = lossStcg15;
							stcgAppRate = stcgAppRate - lossStcg15;
							lossStcg15 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = stcgAppRate;
							lossStcg15 = lossStcg15 - stcgAppRate;
							stcgAppRate = 0;
						}
					}

					if (stcgDtaa > 0d)
					{
						if (stcgDtaa >= lossStcg15)
						{
							sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = lossStcg15;
							stcgDtaa = stcgDtaa - lossStcg15;
							lossStcg15 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = stcgDtaa;
							lossStcg15 = lossStcg15 - stcgDtaa;
							stcgDtaa = 0;
						}
					}

					if (lossStcg15 > 0d && ltcgDtaa > 0d)
					{
						if (ltcgDtaa >= lossStcg15)
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value = lossStcg15;
							ltcgDtaa = ltcgDtaa - lossStcg15;
							lossStcg15 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value = ltcgDtaa;
							lossStcg15 = lossStcg15 - ltcgDtaa;
							ltcgDtaa = 0;
						}
					}
				}

				if (lossStcgAppRate > 0d)
				{
					if (lossStcgAppRate > 0d && stcg30 > 0d)
					{
						if (stcg30 >= lossStcgAppRate)
						{
							sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = lossStcgAppRate;
							stcg30 = stcg30 - lossStcgAppRate;
							lossStcgAppRate = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = stcg30;
							lossStcgAppRate = lossStcgAppRate - stcg30;
							stcg30 = 0;
						}
					}

					if (lossStcgAppRate > 0d && ltcg20 > 0d)
					{
						if (ltcg20 >= lossStcgAppRate)
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value = lossStcgAppRate;
							ltcg20 = ltcg20 - lossStcgAppRate;
							lossStcgAppRate = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value = ltcg20;
							lossStcgAppRate = lossStcgAppRate - ltcg20;
							ltcg20 = 0;
						}
					}

					if (lossStcgAppRate > 0d && stcg20 > 0d)
					{
						if (stcg20 >= lossStcgAppRate)
						{
							sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = lossStcgAppRate;
							stcg20 = stcg20 - lossStcgAppRate;
							lossStcgAppRate = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = stcg20;
							lossStcgAppRate = lossStcgAppRate - stcg20;
							stcg20 = 0;
						}
					}

					if (lossStcgAppRate > 0d && stcg15 > 0d)
					{
						if (stcg15 >= lossStcgAppRate)
						{
							sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = lossStcgAppRate;
							stcg15 = stcg15 - lossStcgAppRate;
							lossStcgAppRate = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = stcg15;
							lossStcgAppRate = lossStcgAppRate - stcg15;
							stcg15 = 0;
						}
					}

					if (lossStcgAppRate > 0d && ltcg125 > 0d)
					{
						if (ltcg125 >= lossStcgAppRate)
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = lossStcgAppRate;
							ltcg125 = ltcg125 - lossStcgAppRate;
							lossStcgAppRate = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = ltcg125;
							lossStcgAppRate = lossStcgAppRate - ltcg125;
							ltcg125 = 0;
						}
					}

					if (lossStcgAppRate > 0d && ltcg10 > 0d)
					{
						if (ltcg10 >= lossStcgAppRate)
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = lossStcgAppRate;
							ltcg10 = ltcg10 - lossStcgAppRate;
							lossStcgAppRate = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = ltcg10;
							lossStcgAppRate = lossStcgAppRate - ltcg10;
							ltcg10 = 0;
						}
					}

					if (lossStcgAppRate > 0d && stcgDtaa > 0d)
					{
						if (stcgDtaa >= lossStcgAppRate)
						{
							sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = lossStcgAppRate;
							stcgDtaa = stcgDtaa - lossStcgAppRate;
							lossStcgAppRate = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = stcgDtaa;
							lossStcgAppRate = lossStcgAppRate - stcgDtaa;
							stcgDtaa = 0;
						}
					}

					if (lossStcgAppRate > 0d && ltcgDtaa > 0d)
					{
						if (ltcgDtaa >= lossStcgAppRate)
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 6].Value = lossStcgAppRate;
							ltcgDtaa = ltcgDtaa - lossStcgAppRate;
							lossStcgAppRate = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 6].Value = ltcgDtaa;
							lossStcgAppRate = lossStcgAppRate - ltcgDtaa;
							ltcgDtaa = 0;
						}
					}
				}

				if (lossLtcg10 > 0d)
				{
					if (ltcg20 > 0d)
					{
						if (ltcg20 >= lossLtcg10)
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = lossLtcg10;
							ltcg20 = ltcg20 - lossLtcg10;
							lossLtcg10 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = ltcg20;
							lossLtcg10 = lossLtcg10 - ltcg20;
							ltcg20 = 0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = 0;
					}

					if (ltcg125 > 0d)
					{
						if (ltcg125 >= lossLtcg10)
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = lossLtcg10;
							ltcg125 = ltcg125 - lossLtcg10;
							lossLtcg10 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = ltcg125;
							lossLtcg10 = lossLtcg10 - ltcg125;
							ltcg125 = 0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = 0;
					}

					if (ltcgDtaa > 0d)
					{
						if (ltcgDtaa >= lossLtcg10)
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = lossLtcg10;
							ltcgDtaa = ltcgDtaa - lossLtcg10;
							lossLtcg10 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = ltcgDtaa;
							lossLtcg10 = lossLtcg10 - ltcgDtaa;
							ltcgDtaa = 0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = 0;
					}
				}

				if (lossLtcg20 > 0d)
				{
					if (ltcg125 > 0d)
					{
						if (ltcg125 >= lossLtcg20)
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = lossLtcg20;
							ltcg125 = ltcg125 - lossLtcg20;
							lossLtcg20 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = ltcg125;
							lossLtcg20 = lossLtcg20 - ltcg125;
							ltcg125 = 0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = 0;
					}

					if (ltcg10 > 0d)
					{
						if (ltcg10 >= lossLtcg20)
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = lossLtcg20;
							ltcg10 = ltcg10 - lossLtcg20;
							lossLtcg20 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = ltcg10;
							lossLtcg20 = lossLtcg20 - ltcg10;
							ltcg10 = 0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = 0;
					}

					if (ltcgDtaa > 0d)
					{
						if (ltcgDtaa >= lossLtcg20)
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = lossLtcg20;
							ltcgDtaa = ltcgDtaa - lossLtcg20;
							lossLtcg20 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = ltcgDtaa;
							lossLtcg20 = lossLtcg20 - ltcgDtaa;
							ltcgDtaa = 0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = 0;
					}
				}

				if (lossLtcg125 > 0d)
				{
					if (ltcg20 > 0d)
					{
						if (ltcg20 >= lossLtcg125)
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = lossLtcg125;
							ltcg20 = ltcg20 - lossLtcg125;
							lossLtcg125 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = ltcg20;
							lossLtcg125 = lossLtcg125 - ltcg20;
							ltcg20 = 0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = 0;
					}

					if (ltcg10 > 0d)
					{
						if (ltcg10 >= lossLtcg125)
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = lossLtcg125;
							ltcg10 = ltcg10 - lossLtcg125;
							lossLtcg125 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = ltcg10;
							lossLtcg125 = lossLtcg125 - ltcg10;
							ltcg10 = 0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = 0;
					}

					if (ltcgDtaa > 0d)
					{
						if (ltcgDtaa >= lossLtcg125)
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = lossLtcg125;
							ltcgDtaa = ltcgDtaa - lossLtcg125;
							lossLtcg125 = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = ltcgDtaa;
							lossLtcg125 = lossLtcg125 - ltcgDtaa;
							ltcgDtaa = 0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = 0;
					}
				}

				if (lossLtcgDtaa > 0d)
				{
					if (ltcg20 > 0d)
					{
						if (ltcg20 >= lossLtcgDtaa)
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = lossLtcgDtaa;
							ltcg20 = ltcg20 - lossLtcgDtaa;
							lossLtcgDtaa = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = ltcg20;
							lossLtcgDtaa = lossLtcgDtaa - ltcg20;
							ltcg20 = 0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = 0;
					}

					if (ltcg125 > 0d)
					{
						if (ltcg125 >= lossLtcgDtaa)
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = lossLtcgDtaa;
							ltcg125 = ltcg125 - lossLtcgDtaa;
							lossLtcgDtaa = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = ltcg125;
							lossLtcgDtaa = lossLtcgDtaa - ltcg125;
							ltcg125 = 0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = 0;
					}

					if (ltcg10 > 0d)
					{
						if (ltcg10 >= lossLtcgDtaa)
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = lossLtcgDtaa;
							ltcg10 = ltcg10 - lossLtcgDtaa;
							lossLtcgDtaa = 0;
						}
						else
						{
							sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = ltcg10;
							lossLtcgDtaa = lossLtcgDtaa - ltcg10;
							ltcg10 = 0;
						}
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = 0;
					}
				}

				if (lossStcgDtaa > 0d)
				{
					if (stcg30 >= lossStcgDtaa)
					{
						sprCGSetOffLOsses_Sheet1.Cells[3, 7].Value = lossStcgDtaa;
						stcg30 = stcg30 - lossStcgDtaa;
						lossStcgDtaa = 0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[3, 7].Value = stcg30;
						lossStcgDtaa = lossStcgDtaa - stcg30;
						stcg30 = 0;
					}

					if (stcg20 >= lossStcgDtaa)
					{
						sprCGSetOffLOsses_Sheet1.Cells[2, 7].Value = lossStcgDtaa;
						stcg20 = stcg20 - lossStcgDtaa;
						lossStcgDtaa = 0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[2, 7].Value = stcg20;
						lossStcgDtaa = lossStcgDtaa - stcg20;
						stcg20 = 0;
					}

					if (ltcg20 >= lossStcgDtaa)
					{
						sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value = lossStcgDtaa;
						ltcg20 = ltcg20 - lossStcgDtaa;
						lossStcgDtaa = 0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value = ltcg20;
						lossStcgDtaa = lossStcgDtaa - ltcg20;
						ltcg20 = 0;
					}

					if (stcg15 >= lossStcgDtaa)
					{
						sprCGSetOffLOsses_Sheet1.Cells[1, 7].Value = lossStcgDtaa;
						stcg15 = stcg15 - lossStcgDtaa;
						lossStcgDtaa = 0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[1, 7].Value = stcg15;
						lossStcgDtaa = lossStcgDtaa - stcg15;
						stcg15 = 0;
					}

					if (ltcg125 >= lossStcgDtaa)
					{
						sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = lossStcgDtaa;
						ltcg125 = ltcg125 - lossStcgDtaa;
						lossStcgDtaa = 0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = ltcg125;
						lossStcgDtaa = lossStcgDtaa - ltcg125;
						ltcg125 = 0;
					}

					if (ltcg10 >= lossStcgDtaa)
					{
						sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = lossStcgDtaa;
						ltcg10 = ltcg10 - lossStcgDtaa;
						lossStcgDtaa = 0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = ltcg10;
						lossStcgDtaa = lossStcgDtaa - ltcg10;
						ltcg10 = 0;
					}

					if (stcgAppRate >= lossStcgDtaa)
					{
						sprCGSetOffLOsses_Sheet1.Cells[4, 7].Value = lossStcgDtaa;
						stcgAppRate = stcgAppRate - lossStcgDtaa;
						lossStcgDtaa = 0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[4, 7].Value = stcgAppRate;
						lossStcgDtaa = lossStcgDtaa - stcgAppRate;
						stcgAppRate = 0;
					}

					if (ltcgDtaa >= lossStcgDtaa)
					{
						sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value = lossStcgDtaa;
						ltcgDtaa = ltcgDtaa - lossStcgDtaa;
						lossStcgDtaa = 0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value = ltcgDtaa;
						lossStcgDtaa = lossStcgDtaa - ltcgDtaa;
						ltcgDtaa = 0;
					}
				}
			}

			sprCurrYearSetoff_Sheet1.Cells[3, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value);
			txtSTCG15Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value));
			sprCurrYearSetoff_Sheet1.Cells[4, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value);
			txtSTCG20Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value));
			sprCurrYearSetoff_Sheet1.Cells[5, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value);
			txtSTCG30Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value));
			sprCurrYearSetoff_Sheet1.Cells[6, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value);
			txtSTCGAppRate.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value));
			sprCurrYearSetoff_Sheet1.Cells[7, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 12].Value);
			txtSTCGSpecialRateDTAA.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 12].Value));
			sprCurrYearSetoff_Sheet1.Cells[8, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value);
			txtLTCG10Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value));
			sprCurrYearSetoff_Sheet1.Cells[9, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value);
			txtLTCG125Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value));
			sprCurrYearSetoff_Sheet1.Cells[10, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value);
			txtLTCG20Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value));
			sprCurrYearSetoff_Sheet1.Cells[11, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 12].Value);
			txtLTCGSpecialRateDTAA.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 12].Value));
		}
	}
}
