/*
 * Computes income tax under six progressive slabs that start at 250000 and step up every 250000 to
 * 1500000. Each band of income is taxed at its own rate, and the result is rounded to a whole
 * number. Income at or below 250000 gives 0, and so does any exception, because the catch returns
 * the initial result.
 */
using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public class clsNewRegimeTaxCal
	{
		public double CalcIndTax_NewRegime(double Income)
		{
			ProjectData.ClearProjectError();

			double result = 0.0;
			try
			{
				long slab3Limit = 0L;
				double slab3Rate = 0.0;
				long slab2Limit = 0L;
				double slab2Rate = 0.0;
				long slab1Limit = 0L;
				double slab1Rate = 0.0;
				slab1Limit = 250000L;
				slab1Rate = 0.05;
				slab2Limit = 500000L;
				slab2Rate = 0.1;
				slab3Limit = 750000L;
				slab3Rate = 0.15;
				double slab4Limit = 1000000.0;
				string slab4Rate = Conversions.ToString(0.2);
				double slab5Limit = 1250000.0;
				string slab5Rate = Conversions.ToString(0.25);
				double slab6Limit = 1500000.0;
				string slab6Rate = Conversions.ToString(0.3);
				double tax = 0.0;
				// Branches are checked from the highest limit downward, so only the first slab
				// that income exceeds is used. Each formula adds the full tax of every lower band
				// to the part above that limit. For example, 800000 gives 50000*0.15 + 250000*0.1
				// + 250000*0.05 = 7500 + 25000 + 12500 = 45000.
				if (Income > slab6Limit)
				{
					tax = checked((Income - slab6Limit) * Conversions.ToDouble(slab6Rate) + (slab6Limit - slab5Limit) * Conversions.ToDouble(slab5Rate) + (slab5Limit - slab4Limit) * Conversions.ToDouble(slab4Rate) + (slab4Limit - slab3Limit) * slab3Rate + (slab3Limit - slab2Limit) * slab2Rate + (slab2Limit - slab1Limit) * slab1Rate);
				}
				else if (Income > slab5Limit)
				{
					tax = checked((Income - slab5Limit) * Conversions.ToDouble(slab5Rate) + (slab5Limit - slab4Limit) * Conversions.ToDouble(slab4Rate) + (slab4Limit - slab3Limit) * slab3Rate + (slab3Limit - slab2Limit) * slab2Rate + (slab2Limit - slab1Limit) * slab1Rate);
				}
				else if (Income > slab4Limit)
				{
					tax = checked((Income - slab4Limit) * Conversions.ToDouble(slab4Rate) + (slab4Limit - slab3Limit) * slab3Rate + (slab3Limit - slab2Limit) * slab2Rate + (slab2Limit - slab1Limit) * slab1Rate);
				}
				else if (Income > slab3Limit)
				{
					tax = checked((Income - slab3Limit) * slab3Rate + (slab3Limit - slab2Limit) * slab2Rate + (slab2Limit - slab1Limit) * slab1Rate);
				}
				else if (Income > slab2Limit)
				{
					tax = (Income - slab2Limit) * slab2Rate + checked(slab2Limit - slab1Limit) * slab1Rate;
				}
				else if (Income > slab1Limit)
				{
					tax = (Income - slab1Limit) * slab1Rate;
				}
				// Math.Round with no mode rounds a .5 fraction to the nearest even number.
				tax = Math.Round(tax, 0);
				result = tax;
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				ProjectData.ClearProjectError();
			}
			return result;
		}

		public void ClearDataforNewTaxRegime(short ITRNo)
		{
		}
	}
}
