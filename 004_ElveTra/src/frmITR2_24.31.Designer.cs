using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.CodeDom.Compiler;
using System.Runtime.CompilerServices;
using System.Runtime.Versioning;
using System.Windows.Forms;
namespace ElveTra
{
	public partial class frmITR2_24 : Form
	{
		private void CGSetOff()
		{
			double gainStcg15 = 0.0;
			double gainStcg30;
			double gainStcgAppRate = (gainStcg30 = 0.0);
			double gainLtcg10 = 0.0;
			double gainLtcg20 = 0.0;
			double gainStcgOther = 0.0;
			double gainLtcgOther = 0.0;
			double lossCol3 = 0.0;
			double lossCol4;
			double lossCol5 = (lossCol4 = 0.0);
			double lossCol7;
			double lossCol8;
			double lossCol6 = (lossCol7 = (lossCol8 = 0.0));
			double lossCol9 = 0.0;
			lossCol3 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 3].Value);
			lossCol4 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 4].Value);
			lossCol5 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 5].Value);
			lossCol6 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 6].Value);
			lossCol7 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 7].Value);
			lossCol8 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 8].Value);
			lossCol9 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 9].Value);
			int row = 1;
			do
			{
				sprCGSetOffLOsses_Sheet1.Cells[row, 3].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[row, 4].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[row, 5].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[row, 7].Text = "";
				sprCGSetOffLOsses_Sheet1.Cells[row, 8].Text = "";
				checked
				{
					row++;
				}
			}
			while (row <= 7);
			gainStcg15 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value);
			gainStcg30 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value);
			gainStcgAppRate = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value);
			gainStcgOther = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[4, 10].Value);
			gainLtcg10 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value);
			gainLtcg20 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value);
			gainLtcgOther = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value);
			if (lossCol4 > 0.0)
			{
				if (gainStcg15 > 0.0)
				{
					if (gainStcg15 >= lossCol4)
					{
						sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = lossCol4;
						gainStcg15 -= lossCol4;
						lossCol4 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = gainStcg15;
						lossCol4 -= gainStcg15;
						gainStcg15 = 0.0;
					}
				}
				if (gainStcgAppRate > 0.0)
				{
					if (gainStcgAppRate >= lossCol4)
					{
						sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = lossCol4;
						gainStcgAppRate -= lossCol4;
						lossCol4 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = gainStcgAppRate;
						lossCol4 -= gainStcgAppRate;
						gainStcgAppRate = 0.0;
					}
				}
				if (gainStcgOther > 0.0)
				{
					if (gainStcgOther >= lossCol4)
					{
						sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = lossCol4;
						gainStcgOther -= lossCol4;
						lossCol4 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = gainStcgOther;
						lossCol4 -= gainStcgOther;
						gainStcgOther = 0.0;
					}
				}
				if (gainLtcg20 > 0.0)
				{
					if (gainLtcg20 >= lossCol4)
					{
						sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = lossCol4;
						gainLtcg20 -= lossCol4;
						lossCol4 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = gainLtcg20;
						lossCol4 -= gainLtcg20;
						gainLtcg20 = 0.0;
					}
				}
				if (gainLtcg10 > 0.0)
				{
					if (gainLtcg10 >= lossCol4)
					{
						sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = lossCol4;
						gainLtcg10 -= lossCol4;
						lossCol4 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = gainLtcg10;
						lossCol4 -= gainLtcg10;
						gainLtcg10 = 0.0;
					}
				}
				if (gainLtcgOther > 0.0)
				{
					if (gainLtcgOther >= lossCol4)
					{
						sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = lossCol4;
						gainLtcgOther -= lossCol4;
						lossCol4 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = gainLtcgOther;
						lossCol4 -= gainLtcgOther;
						gainLtcgOther = 0.0;
					}
				}
			}
			if (lossCol3 > 0.0)
			{
				if (gainStcg30 > 0.0)
				{
					if (gainStcg30 >= lossCol3)
					{
						sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = lossCol3;
						gainStcg30 -= lossCol3;
						lossCol3 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = gainStcg30;
						lossCol3 -= gainStcg30;
						gainStcg30 = 0.0;
					}
				}
				if (gainStcgAppRate > 0.0)
				{
					if (gainStcgAppRate >= lossCol3)
					{
						sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = lossCol3;
						gainStcgAppRate -= lossCol3;
						lossCol3 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = gainStcgAppRate;
						lossCol3 -= gainStcgAppRate;
						gainStcgAppRate = 0.0;
					}
				}
				if (gainStcgOther > 0.0)
				{
					if (gainStcgOther >= lossCol3)
					{
						sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = lossCol3;
						gainStcgOther -= lossCol3;
						lossCol3 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = gainStcgOther;
						lossCol3 -= gainStcgOther;
						gainStcgOther = 0.0;
					}
				}
				if (lossCol3 > 0.0 && gainLtcg20 > 0.0)
				{
					if (gainLtcg20 >= lossCol3)
					{
						sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = lossCol3;
						gainLtcg20 -= lossCol3;
						lossCol3 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = gainLtcg20;
						lossCol3 -= gainLtcg20;
						gainLtcg20 = 0.0;
					}
				}
				if (lossCol3 > 0.0 && gainLtcg10 > 0.0)
				{
					if (gainLtcg10 >= lossCol3)
					{
						sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = lossCol3;
						gainLtcg10 -= lossCol3;
						lossCol3 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = gainLtcg10;
						lossCol3 -= gainLtcg10;
						gainLtcg10 = 0.0;
					}
				}
				if (lossCol3 > 0.0 && gainLtcgOther > 0.0)
				{
					if (gainLtcgOther >= lossCol3)
					{
						sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = lossCol3;
						gainLtcgOther -= lossCol3;
						lossCol3 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = gainLtcgOther;
						lossCol3 -= gainLtcgOther;
						gainLtcgOther = 0.0;
					}
				}
			}
			if (lossCol5 > 0.0)
			{
				if (lossCol5 > 0.0 && gainLtcg20 > 0.0)
				{
					if (gainLtcg20 >= lossCol5)
					{
						sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = lossCol5;
						gainLtcg20 -= lossCol5;
						lossCol5 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = gainLtcg20;
						lossCol5 -= gainLtcg20;
						gainLtcg20 = 0.0;
					}
				}
				if (gainStcg15 > 0.0)
				{
					if (gainStcg15 >= lossCol5)
					{
						sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = lossCol5;
						gainStcg15 -= lossCol5;
						lossCol5 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = gainStcg15;
						lossCol5 -= gainStcg15;
						gainStcg15 = 0.0;
					}
				}
				if (lossCol5 > 0.0 && gainLtcg10 > 0.0)
				{
					if (gainLtcg10 >= lossCol5)
					{
						sprCGSetOffLOsses_Sheet1.Cells[5, 5].Value = lossCol5;
						gainLtcg10 -= lossCol5;
						lossCol5 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[5, 5].Value = gainLtcg10;
						lossCol5 -= gainLtcg10;
						gainLtcg10 = 0.0;
					}
				}
				if (lossCol5 > 0.0 && gainStcgOther > 0.0)
				{
					if (gainStcgOther >= lossCol5)
					{
						sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = lossCol5;
						gainStcgOther -= lossCol5;
						lossCol5 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = gainStcgOther;
						lossCol5 -= gainStcgOther;
						gainStcgOther = 0.0;
					}
				}
				if (lossCol5 > 0.0 && gainLtcgOther > 0.0)
				{
					if (gainLtcgOther >= lossCol5)
					{
						sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = lossCol5;
						gainLtcgOther -= lossCol5;
						lossCol5 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = gainLtcgOther;
						lossCol5 -= gainLtcgOther;
						gainLtcgOther = 0.0;
					}
				}
			}
			if (lossCol7 > 0.0)
			{
				if (gainLtcg20 > 0.0)
				{
					if (gainLtcg20 >= lossCol7)
					{
						sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = lossCol7;
						gainLtcg20 -= lossCol7;
						lossCol7 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = gainLtcg20;
						lossCol7 -= gainLtcg20;
						gainLtcg20 = 0.0;
					}
				}
				else
				{
					sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = 0;
				}
				if (gainLtcgOther > 0.0)
				{
					if (gainLtcgOther >= lossCol7)
					{
						sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = lossCol7;
						gainLtcgOther -= lossCol7;
						lossCol7 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = gainLtcgOther;
						lossCol7 -= gainLtcgOther;
						gainLtcgOther = 0.0;
					}
				}
				else
				{
					sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = 0;
				}
			}
			if (lossCol8 > 0.0)
			{
				if (gainLtcg10 > 0.0)
				{
					if (gainLtcg10 >= lossCol8)
					{
						sprCGSetOffLOsses_Sheet1.Cells[5, 8].Value = lossCol8;
						gainLtcg10 -= lossCol8;
						lossCol8 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[5, 8].Value = gainLtcg10;
						lossCol8 -= gainLtcg10;
						gainLtcg10 = 0.0;
					}
				}
				else
				{
					sprCGSetOffLOsses_Sheet1.Cells[5, 8].Value = 0;
				}
				if (gainLtcgOther > 0.0)
				{
					if (gainLtcgOther >= lossCol8)
					{
						sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = lossCol8;
						gainLtcgOther -= lossCol8;
						lossCol8 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = gainLtcgOther;
						lossCol8 -= gainLtcgOther;
						gainLtcgOther = 0.0;
					}
				}
				else
				{
					sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = 0;
				}
			}
			if (lossCol9 > 0.0)
			{
				if (gainLtcg10 > 0.0)
				{
					if (gainLtcg10 >= lossCol9)
					{
						sprCGSetOffLOsses_Sheet1.Cells[5, 9].Value = lossCol9;
						gainLtcg10 -= lossCol9;
						lossCol9 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[5, 9].Value = gainLtcg10;
						lossCol9 -= gainLtcg10;
						gainLtcg10 = 0.0;
					}
				}
				else
				{
					sprCGSetOffLOsses_Sheet1.Cells[5, 9].Value = 0;
				}
				if (gainLtcg20 > 0.0)
				{
					if (gainLtcg20 >= lossCol9)
					{
						sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = lossCol9;
						gainLtcg20 -= lossCol9;
						lossCol9 = 0.0;
					}
					else
					{
						sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = gainLtcg20;
						lossCol9 -= gainLtcg20;
						gainLtcg20 = 0.0;
					}
				}
				else
				{
					sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = 0;
				}
			}
			if (lossCol6 > 0.0)
			{
				if (gainStcg30 >= lossCol6)
				{
					sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = lossCol6;
					gainStcg30 -= lossCol6;
					lossCol6 = 0.0;
				}
				else
				{
					sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = gainStcg30;
					lossCol6 -= gainStcg30;
					gainStcg30 = 0.0;
				}
				if (gainStcg15 >= lossCol6)
				{
					sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = lossCol6;
					gainStcg15 -= lossCol6;
					lossCol6 = 0.0;
				}
				else
				{
					sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = gainStcg15;
					lossCol6 -= gainStcg15;
					gainStcg15 = 0.0;
				}
				if (gainStcgAppRate >= lossCol6)
				{
					sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = lossCol6;
					gainStcgAppRate -= lossCol6;
					lossCol6 = 0.0;
				}
				else
				{
					sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = gainStcgAppRate;
					lossCol6 -= gainStcgAppRate;
					gainStcgAppRate = 0.0;
				}
				if (gainLtcg20 >= lossCol6)
				{
					sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = lossCol6;
					gainLtcg20 -= lossCol6;
					lossCol6 = 0.0;
				}
				else
				{
					sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = gainLtcg20;
					lossCol6 -= gainLtcg20;
					gainLtcg20 = 0.0;
				}
				if (gainLtcg10 >= lossCol6)
				{
					sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = lossCol6;
					gainLtcg10 -= lossCol6;
					lossCol6 = 0.0;
				}
				else
				{
					sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = gainLtcg10;
					lossCol6 -= gainLtcg10;
					gainLtcg10 = 0.0;
				}
				if (gainLtcgOther >= lossCol6)
				{
					sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = lossCol6;
					gainLtcgOther -= lossCol6;
					lossCol6 = 0.0;
				}
				else
				{
					sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = gainLtcgOther;
					lossCol6 -= gainLtcgOther;
					gainLtcgOther = 0.0;
				}
			}
			sprCurrYearSetoff_Sheet1.Cells[3, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value);
			txtSTCG15Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value));
			sprCurrYearSetoff_Sheet1.Cells[4, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value);
			txtSTCG30Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value));
			sprCurrYearSetoff_Sheet1.Cells[5, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value);
			txtSTCGAppRate.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value));
			sprCurrYearSetoff_Sheet1.Cells[7, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value);
			txtLTCG10Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value));
			sprCurrYearSetoff_Sheet1.Cells[8, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value);
			txtLTCG20Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value));
		}
	}
}
